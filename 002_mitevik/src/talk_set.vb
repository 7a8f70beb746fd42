''' <summary>
''' Talk editor: the 16 phrases TalkTxt(0..15) and their voice files VoiceFNM(0..15). Edits stay in
''' the boxes and UseFNM until 登録, because voice_set reloads HONIDATA.REC when it opens. An empty
''' file name means the talk has no voice (the upload then sends the text only).
''' </summary>
Public Class talk_set
    Private S_IK As Integer
    ''' <summary>
    ''' Slot 0 of the arrays stays unused; rows are indexed 1 to 16 as numbered on the form.
    ''' </summary>
    Private Txtx(16) As TextBox
    Private Fnmx(16) As Label
    Private UseFNM(16) As String

    Private Sub talk_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i As Integer = 1 To 16
            ' The names TXT01..TXT16 and FNM01..FNM16 must match the designer.
            Txtx(i) = CType(Me.Controls("TXT" & Strings.Right("0" & i, 2)), TextBox)
            Fnmx(i) = CType(Me.Controls("FNM" & Strings.Right("0" & i, 2)), Label)
            AddHandler Txtx(i).Enter, AddressOf Txtx_Enter
            AddHandler Txtx(i).KeyDown, AddressOf Txtx_KeyDown
            AddHandler Fnmx(i).Click, AddressOf Fnmx_Click
        Next

        'データの読込
        HoniDataRead()

        For i As Integer = 1 To 16
            Txtx(i).Text = TalkTxt(i - 1)
            UseFNM(i) = VoiceFNM(i - 1)
            Fnmx(i).Text = UseFNM(i)
        Next
        SelRow(1)
    End Sub

    Private Sub SelRow(ByVal IK As Integer)
        For i As Integer = 1 To 16
            Txtx(i).BackColor = Color.White
        Next
        Txtx(IK).BackColor = Color.Azure
        S_IK = IK
    End Sub

    Private Sub Txtx_Enter(sender As Object, e As EventArgs)
        SelRow(CtrlArr.GetIndex(sender, Txtx))
    End Sub

    Private Sub Txtx_KeyDown(sender As Object, e As KeyEventArgs)
        Dim IK As Integer = CtrlArr.GetIndex(sender, Txtx)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            If IK < 16 Then Txtx(IK + 1).Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            If IK > 1 Then Txtx(IK - 1).Focus()
        End If
    End Sub

    Private Sub Fnmx_Click(sender As Object, e As EventArgs)
        '音声ファイルの選択
        Dim IK As Integer = CtrlArr.GetIndex(sender, Fnmx)
        SelRow(IK)
        Dim OFD As New OpenFileDialog
        OFD.InitialDirectory = IO.Path.Combine(My.Application.Info.DirectoryPath, "data")
        OFD.Filter = "wavファイル(*.wav)|*.wav|すべてのファイル(*.*)|*.*"
        OFD.FilterIndex = 1
        OFD.RestoreDirectory = True
        If OFD.ShowDialog() = DialogResult.OK Then
            UseFNM(IK) = OFD.FileName
            Fnmx(IK).Text = UseFNM(IK)
        End If
    End Sub

    Private Sub CmdClr_Click(sender As Object, e As EventArgs) Handles CmdClr.Click
        Dim Rstr As Short
        Rstr = MsgBox("№" & CStr(S_IK) & "の音声ファイルをクリアしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
        If Rstr <> vbYes Then Exit Sub
        UseFNM(S_IK) = ""
        Fnmx(S_IK).Text = ""
    End Sub

    ''' <summary>
    ''' voice_set and voice_on read the chosen row from these globals; VoiceNo is the row number
    ''' shown on the form (1 to 16).
    ''' </summary>
    Private Sub VoiceSel()
        VoiceNo = S_IK
        VoiceTXT = Txtx(S_IK).Text
        VoiceFLName = UseFNM(S_IK)
    End Sub

    Private Sub CmdS_Click(sender As Object, e As EventArgs) Handles CmdS.Click
        VoiceSel()
        voice_set.ShowDialog()
    End Sub

    Private Sub CmdR_Click(sender As Object, e As EventArgs) Handles CmdR.Click
        ' voice_on saves the recording under a name chosen there; pick that file here afterwards.
        VoiceSel()
        voice_on.ShowDialog()
    End Sub

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim rtn As Short
        On Error GoTo Err_cmdU

        rtn = MsgBox("設定を登録しますか？", vbYesNo Or vbInformation, "確認")
        If rtn <> vbYes Then Exit Sub

        For i As Integer = 1 To 16
            TalkTxt(i - 1) = Txtx(i).Text
            VoiceFNM(i - 1) = UseFNM(i)
        Next

        'データを設定する
        HoniDataSet()
        Me.Close()
        Exit Sub

Err_cmdU:
        rtn = MsgBox("登録時エラー！ " & vbCrLf & Err.Description, vbExclamation, "エラー")
    End Sub

    Private Sub talk_set_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub
End Class
