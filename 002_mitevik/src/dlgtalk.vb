Public Class dlgtalk
    Private Sub dlgtalk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DmUP1.Text = TalkTM
        ' Values outside 0-2 check no option, and OK then keeps the old TalkHyo1.
        Select Case TalkHyo1
            Case 0
                OP1.Checked = True
            Case 1
                OP2.Checked = True
            Case 2
                OP3.Checked = True
        End Select
        If TalkSyu = 0 Then OP4.Checked = True
        If TalkSyu = 1 Then OP5.Checked = True
    End Sub
    Private Sub CmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        ' The text is stored as entered, unchecked against the list, when it is a number from 0 to
        ' 255; other text is put back to the stored value.
        If Not Byte.TryParse(DmUP1.Text, Nothing) Then DmUP1.Text = TalkTM : Exit Sub
        TalkTM = DmUP1.Text
        If OP1.Checked = True Then TalkHyo1 = 0
        If OP2.Checked = True Then TalkHyo1 = 1
        If OP3.Checked = True Then TalkHyo1 = 2
        If OP4.Checked = True Then TalkSyu = 0
        If OP5.Checked = True Then TalkSyu = 1

        ' Only OK clears this flag; closing otherwise leaves it.
        DlgSyoriFL = 0
        Me.Close()
    End Sub
    Private Sub dlgtalk_MouseHover(sender As Object, e As EventArgs) Handles MyBase.MouseHover
    End Sub
    Private Sub dlgtalk_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub
End Class
