''' <summary>
''' Settings file. 保存 copies HONIDATA.REC, the settings HoniDataSet last wrote, to a .mru file;
''' 読込 copies such a file back over HONIDATA.REC and reloads it. The names chosen are kept in
''' EnvFlnameW and EnvFlnameR (KANKYOU.REC).
''' </summary>
Public Class maru_file

    Private Sub maru_file_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LB1.Text = EnvFlnameW
        LB2.Text = EnvFlnameR
    End Sub

    Private Sub FileDlgSet(ByVal Dlg As FileDialog, ByVal D1 As String)
        If D1 = "" Then D1 = My.Application.Info.DirectoryPath & "\honihoni.mru"
        ' The stored name is built with "\", so it is split with this system's separator.
        Dim FNM As String = D1.Replace("\"c, IO.Path.DirectorySeparatorChar)
        Dlg.InitialDirectory = IO.Path.GetDirectoryName(FNM)
        Dlg.FileName = IO.Path.GetFileName(FNM)
        Dlg.Filter = "設定ファイル(*.mru)|*.mru|すべてのファイル(*.*)|*.*"
        Dlg.FilterIndex = 1
        Dlg.RestoreDirectory = True
    End Sub

    Private Sub CmdS_Click(sender As Object, e As EventArgs) Handles CmdS.Click
        Dim Rstr As Short
        On Error GoTo Err_file

        Dim SFD As New SaveFileDialog
        FileDlgSet(SFD, EnvFlnameW)
        SFD.Title = "保存先のファイルを登録または選択してください"
        If SFD.ShowDialog() <> DialogResult.OK Then Exit Sub

        FileCopy(My.Application.Info.DirectoryPath & "\HONIDATA.REC", SFD.FileName)
        EnvFlnameW = SFD.FileName
        KanriSet()
        LB1.Text = EnvFlnameW
        Rstr = MsgBox(SFD.FileName & "に保存しました。", MsgBoxStyle.Information, "処理結果")
        Exit Sub

Err_file:
        Rstr = MsgBox("ファイル処理エラー！ " & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "エラー")
    End Sub

    Private Sub CmdL_Click(sender As Object, e As EventArgs) Handles CmdL.Click
        Dim Rstr As Short
        On Error GoTo Err_file

        Dim OFD As New OpenFileDialog
        FileDlgSet(OFD, EnvFlnameR)
        If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub
        Rstr = MsgBox("設定データを" & OFD.FileName & "の内容に置き換えます。" & vbCrLf & "よろしいですか？",
                      MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
        If Rstr <> vbYes Then Exit Sub

        FileCopy(OFD.FileName, My.Application.Info.DirectoryPath & "\HONIDATA.REC")
        EnvFlnameR = OFD.FileName
        KanriSet()
        LB2.Text = EnvFlnameR
        HoniDataRead()
        ' KanriSet left DataSetNew True, so the loaded settings get a fresh stamp and count as
        ' edited after the last upload.
        HoniDataSet()
        Rstr = MsgBox(OFD.FileName & "を読み込みました。", MsgBoxStyle.Information, "処理結果")
        Exit Sub

Err_file:
        Rstr = MsgBox("ファイル処理エラー！ " & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "エラー")
    End Sub

    Private Sub maru_file_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub
End Class
