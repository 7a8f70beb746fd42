Public Class dlgman

    Private Sub dlgman_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DmUP1.Text = ManTM
    End Sub
    Private Sub CmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        ' Only OK stores the text and clears DlgSyoriFL; other closes keep both. Typed text that is no
        ' number from 0 to 255 is put back to the stored value.
        If Not Byte.TryParse(DmUP1.Text, Nothing) Then DmUP1.Text = ManTM : Exit Sub
        ManTM = DmUP1.Text
        DlgSyoriFL = 0
        Me.Close()
    End Sub
    Private Sub dlgman_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub
End Class
