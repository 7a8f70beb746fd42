Public Class init_set
    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim OKNG As Int64 = MsgBox("データ定を出荷時に戻します。" & vbCrLf & "よろしいですか？", vbYesNo + vbInformation, "確認")
        ' MsgBox returns 6 for Yes; any other answer leaves the settings unchanged.
        If OKNG <> vbYes Then Exit Sub
        KanriInit()
        OKNG = MsgBox("設定を出荷時に戻しました。" & vbCrLf & "再度、立ち上げてください。", vbYesNo + vbInformation, "処理結果")
        ' The program exits right after the reset, as the message asks for a restart.
        Me.Close() : Application.Exit() : Exit Sub
    End Sub

    Private Sub init_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub init_set_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposed once ShowDialog has ended: under Mono a dialog disposed here, after CmdU's
        ' Application.Exit, leaves the application's message loop running with no window.
        BeginInvoke(New MethodInvoker(AddressOf Dispose))
    End Sub

    ''' <summary>
    ''' CmdU stays disabled unless the lock box is checked.
    ''' </summary>
    Private Sub LockCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles LockCheckBox.CheckedChanged
        If LockCheckBox.Checked = True Then CmdU.Enabled = True : Exit Sub
        CmdU.Enabled = False
    End Sub
End Class
