' Sets a new eight-character lock code. The code typed in TX1 must be eight characters long, match
' the copy in TX2 and pass CodeStCheck. Only then is it stored in LockCode, with IdLock set to 1
' and KaijoSet set to True. Any failed check shows a message and leaves the form open with nothing
' stored. Enter or Down moves focus from TX1 to TX2 to CmdU, and Up goes back from TX2 to TX1.
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

Public Class id_p1

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim rp As Short
        ' The checks run in order and the first failure exits, so a wrong length is reported
        ' before the two entries are compared.
        If Len(TX1.Text) <> 8 Then
            rp = MsgBox("8桁の英数字で設定してください!", MsgBoxStyle.Information Or vbOKOnly, "桁数の不一致")
            Exit Sub
        End If
        If TX1.Text <> TX2.Text Then
            rp = MsgBox("確認ｺｰﾄﾞが一致しません！", MsgBoxStyle.Information Or vbOKOnly, "確認不一致")
            Exit Sub
        End If
        ' CodeStCheck returns True for a rejected code, so True here means stop.
        If CodeStCheck(TX1.Text) = True Then
            rp = MsgBox("数字ではない文字がふくまれています。", MsgBoxStyle.Information Or vbOKOnly, "文字の制限")
            Exit Sub
        End If
        ' KaijoSet is set only on this success path, after every check has passed.
        LockCode = TX1.Text
        IdLock = 1
        KaijoSet = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when d1 is not eight long or any of its eight pieces is missing from st4, the
    ''' digits plus ASCII letters; IndexOf gives -1 for such a piece. Only finishing the loop
    ''' returns False.
    ''' </summary>
    Private Function CodeStCheck(ByVal d1 As String) As Boolean
        Dim st1 As String = "0123456789"
        Dim st2 As String = "abcdefghijklmnopqrstuvwxyz"
        Dim st3 As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim st4 As String = st1 & st2 & st3
        Dim p1 As String

        ' Starting at True lets each early Exit Function report a rejection.
        CodeStCheck = True
        If Len(d1) <> 8 Then Exit Function
        For i As Integer = 1 To 8
            p1 = A_string.Mid(d1, i, 1)
            If st4.IndexOf(p1) < 0 Then Exit Function
        Next

        CodeStCheck = False

    End Function


    Private Sub TX1_TextChanged(sender As Object, e As EventArgs) Handles TX1.TextChanged

    End Sub

    Private Sub TX1_KeyDown(sender As Object, e As KeyEventArgs) Handles TX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TX2.Focus()
        Else

        End If
    End Sub

    Private Sub TX2_TextChanged(sender As Object, e As EventArgs) Handles TX2.TextChanged

    End Sub

    Private Sub TX2_KeyDown(sender As Object, e As KeyEventArgs) Handles TX2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            CmdU.Focus()
        Else

            If e.KeyCode = Keys.Up Then
                TX1.Focus()
            Else

            End If
        End If
    End Sub

    Private Sub id_p1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub

    Private Sub id_p1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
End Class
