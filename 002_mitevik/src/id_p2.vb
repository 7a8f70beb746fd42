' Unlocks with the stored code: CmdU compares TX1 with SvLockCode and, on an exact match, sets
' IdLock to 0 and KaijoSet to True before closing.
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Public Class id_p2

    Private Sub id_p2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub TX1_KeyDown(sender As Object, e As KeyEventArgs) Handles TX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            CmdU.Focus()
        Else

        End If
    End Sub

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim bb As Short
        ' A mismatch shows a message and exits before Me.Close, so the form stays open for another
        ' try.
        If SvLockCode = TX1.Text Then
            IdLock = 0
            KaijoSet = True
        Else
            bb = MsgBox("パスワードが違います!", MsgBoxStyle.Information Or vbOKOnly, "不一致")
            Exit Sub
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without changing IdLock or KaijoSet.
    ''' </summary>
    Private Sub CmdC_Click(sender As Object, e As EventArgs) Handles CmdC.Click
        Me.Close()
    End Sub

    Private Sub id_p2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
