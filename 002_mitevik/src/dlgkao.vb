Imports System

Public Class dlgkao
    Private Sub dlgkao_Load(sender As Object, e As EventArgs) Handles Me.Load
        DmUP1.Text = KaoTM
    End Sub

    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click
        ' CByte turns the chosen item text into a number, so "10" stores 10. Typed text that is no
        ' number from 0 to 255 is put back to the stored value.
        If Not Byte.TryParse(DmUP1.Text, Nothing) Then DmUP1.Text = KaoTM : Exit Sub
        KaoTM = CByte(DmUP1.Text)
        DlgSyoriFL = 0
        Me.Close()
    End Sub

    Private Sub dlgkao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
End Class
