' A Windows form that edits four IP address parts, a user ID and a mail address held in shared
' variables, and turns a server-side lock on or off. On load it reads stored settings, sets the
' buttons and fields from IdLock, ServerLock and RLUser, and wires the six text boxes to common
' Enter, KeyDown and Validating handlers through the TxtC array. Saving copies the boxes into the
' shared variables, checks the lock, verifies the ID, writes the userdata row when the ID is
' verified, and calls KanriSet before closing. Locking and unlocking each go through a
' confirmation dialog that must set KaijoSet first.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class id_set

    ''' <summary>
    ''' Holds the text a box had when it got focus, so Txtc_Validating can put it back after a
    ''' rejected mail address.
    ''' </summary>
    Dim predat As Object
    ''' <summary>
    ''' PreUserCode and PreUsermailaddress on the next line are captured at load, and CmdUpd_Click
    ''' restores them when the ID check fails.
    ''' </summary>
    Dim PreUserCode As String, PreDbkubun As String
    Dim PreUsermailaddress As Object, PreUserkigen As String
    ''' <summary>
    ''' Both arrays are used only at indexes 1 to 6, matching TXT1 to TXT6; element 0 stays empty.
    ''' </summary>
    Dim TxtCtl(6) As String
    Dim TxtC(6) As TextBox

    Private Sub id_set_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim n As Short

        KanriRead()

        ' IdLock 0 leaves the fields editable and offers locking, while any other value freezes
        ' them and offers only unlocking.
        If IdLock = 0 Then
            LB10.Text = "未設定"
            CmdRR.Enabled = False
            CmdLL.Enabled = True
        Else
            LB10.Text = "設定中"
            CmdRR.Enabled = True
            CmdLL.Enabled = False
            TXT1.Enabled = False
            TXT2.Enabled = False
            TXT3.Enabled = False
            TXT4.Enabled = False
            TXT5.Enabled = False
            TXT6.Enabled = False
            CmdUpd.Enabled = False
        End If
        ' This block comes after the IdLock block so that it overrides it: it clears IdLock and
        ' LockCode in shared state, disables both lock buttons and reopens editing.
        If ServerLock Or Not RLUser Then
            IdLock = 0
            LockCode = ""
            LB10.Text = "サーバーLOCK"
            CmdRR.Enabled = False
            CmdLL.Enabled = False
            TXT1.Enabled = True
            TXT2.Enabled = True
            TXT3.Enabled = True
            TXT4.Enabled = True
            TXT5.Enabled = True
            TXT6.Enabled = True
            CmdUpd.Enabled = True
        End If
        For n = 1 To 6
            TxtCtl(n) = "Txt" & n
        Next n
        For n = 1 To 6
            ' Controls.Item looks the name up among the form's direct children, ignoring case, so
            ' "Txt1" finds TXT1.
            TxtC(n) = Controls.Item(TxtCtl(n))
        Next n
        For n = 1 To 6
            AddHandler TxtC(n).Enter, AddressOf Txtc_Enter
            AddHandler TxtC(n).Validating, AddressOf Txtc_Validating
            AddHandler TxtC(n).KeyDown, AddressOf Txtc_KeyDown
        Next n
        TxtC(1).Text = ipadd1
        TxtC(2).Text = ipadd2
        TxtC(3).Text = ipadd3
        TxtC(4).Text = ipadd4
        TxtC(5).Text = UserCode
        TxtC(6).Text = usermailaddress
        LB7.Text = Dbkubun
        LB8.Text = DtDTHyo(Userkigen)
        ' Taken after the boxes are filled, so these hold the values stored before any edit.
        PreUserCode = UserCode
        PreUsermailaddress = usermailaddress
    End Sub

    Private Sub Txtc_Enter(sender As Object, e As EventArgs)
        Dim i As Integer
        ' GetIndex maps the sender back to its 1-based position in TxtC.
        i = CtrlArr.GetIndex(sender, TxtC)
        TxtC(i).SelectionStart = 0
        TxtC(i).SelectAll()
        predat = TxtC(i).Text
    End Sub

    Private Sub Txtc_KeyDown(sender As Object, e As KeyEventArgs)
        Dim i As Integer
        i = CtrlArr.GetIndex(sender, TxtC)
        ' Enter or Down moves forward and wraps from box 6 to box 1, while Up moves back and stops
        ' at box 1; Handled stops the key's default action.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            If i < 6 Then
                TxtC(i + 1).Focus()
            Else
                TxtC(1).Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            If i > 1 Then
                TxtC(i - 1).Focus()
            End If
        Else
        End If

    End Sub

    Private Sub Txtc_Validating(sender As Object, e As CancelEventArgs)
        Dim i As Integer, Msgans As Short

        i = CtrlArr.GetIndex(sender, TxtC)

        ' Only the mail box is checked; for example "user.example" has no "@", so the old text
        ' comes back and Cancel keeps focus in the box.
        If i = 6 Then
            If InStr(TxtC(i).Text, "@") = 0 Then
                Msgans = MsgBox("@がありません。", MsgBoxStyle.Exclamation, "メールアドレスの不正")
                TxtC(i).Text = predat
                e.Cancel = True
            End If
        Else
        Exit Sub

        End If

    End Sub


    Private Sub CmdUpd_Click(sender As Object, e As EventArgs) Handles CmdUpd.Click
        Dim msgans As Short, Midokan As Boolean

        ' A user ID shorter than 8 characters, or a mail address shorter than 3, is rejected before
        ' any shared value is changed.
        If Len(TxtC(5).Text) < 8 Then
            msgans = MsgBox("idが正しくありません。", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If Len(TxtC(6).Text) < 3 Then
            msgans = MsgBox("メールアドレスが正しくありません。", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        ' The shared values are overwritten before the lock check, and choosing No below does not
        ' restore them.
        ipadd1 = TxtC(1).Text
        ipadd2 = TxtC(2).Text
        ipadd3 = TxtC(3).Text
        ipadd4 = TxtC(4).Text
        UserCode = TxtC(5).Text
        usermailaddress = TxtC(6).Text

        ConnectSet()

        Midokan = ServerLockCheck(UserCode)
        ' Choosing Yes unlocks only if the id_p2 dialog sets KaijoSet; if it does not, saving goes
        ' on with the lock still set. Choosing No clears IdLock and leaves without calling
        ' KanriSet.
        If IdLock = 1 Then
            msgans = MsgBox("ロックされています。" & vbCrLf + "解除しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "LOCK状態")
            If msgans = MsgBoxResult.Yes Then
                KaijoSet = False
                id_p2.ShowDialog()
                If KaijoSet Then
                    Midokan = UserServerLockSet(UserCode, 0)
                    msgans = MsgBox("解除しました。", MsgBoxStyle.Information, "処理結果")
                    LB10.Text = "未設定"
                    CmdRR.Enabled = False
                    CmdLL.Enabled = True
                    TXT1.Enabled = True
                    TXT2.Enabled = True
                    TXT3.Enabled = True
                    TXT4.Enabled = True
                    TXT5.Enabled = True
                    TXT6.Enabled = True
                    CmdUpd.Enabled = True
                End If
            Else
                IdLock = 0
                Exit Sub
            End If
        End If

        ' On a failed check the previous ID and mail address are put back, so KanriSet stores the
        ' old values; on success the database row is updated first.
        Midokan = UserIdCheck(UserCode, 1)
        If Midokan = False Then
            UserCode = PreUserCode
            usermailaddress = PreUsermailaddress
        Else
            RLUserIdSet()
        End If
        KanriSet()
        msgans = MsgBox("設定を登録しました。", MsgBoxStyle.Information, "登録")
        Me.Close()

    End Sub

    Private Sub id_set_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Disposing on Closed releases the form and its handlers, so each opening builds a new
        ' instance.
        Me.Dispose()
    End Sub


    Private Sub TXT1_TextChanged(sender As Object, e As EventArgs) Handles TXT1.TextChanged

    End Sub

    Private Sub LB1_Click(sender As Object, e As EventArgs) Handles LB1.Click

        System.Diagnostics.Process.Start("https://software.example/info_honimaru")

    End Sub
    Private Sub RLUserIdSet()
        Dim strSQLcmd As String

        ' IdLock is joined into the text as a number, while the other values go in as parameters,
        ' with Nothing sent as an empty string; startsyori is always set to 1.
        strSQLcmd = "UPDATE userdata SET mailaddress=@mailaddress,sikicode=@sikicode,idlock=" & IdLock & ",lockcode=@lockcode,startsyori=1 WHERE userid=@userid"
        ' Using closes the connection even when ExecuteNonQuery throws, and the exception then
        ' reaches CmdUpd_Click.
        Using HIMsuaConnect As New SqlConnection(ConnectMojiA)
            Dim cmd As New SqlCommand(strSQLcmd, HIMsuaConnect)
            cmd.Parameters.AddWithValue("@mailaddress", If(usermailaddress, ""))
            cmd.Parameters.AddWithValue("@sikicode", If(UserDemID, ""))
            cmd.Parameters.AddWithValue("@lockcode", If(LockCode, ""))
            cmd.Parameters.AddWithValue("@userid", If(UserCode, ""))
            HIMsuaConnect.Open()
            cmd.ExecuteNonQuery()
        End Using

    End Sub

    Private Sub CmdLL_Click(sender As Object, e As EventArgs) Handles CmdLL.Click
        Dim msgans As Short, Midokan As Boolean

        ' KaijoSet is reset before the dialog so that an earlier True cannot approve this lock.
        KaijoSet = False
        id_p1.ShowDialog()
        If KaijoSet Then
            Midokan = UserServerLockSet(UserCode, 1)
            ' The lock flag is saved locally before the form closes.
            KanriSet()
            msgans = MsgBox("ロックしました。", MsgBoxStyle.Information, "処理結果")
            LB10.Text = "設定中"
            CmdRR.Enabled = True
            CmdLL.Enabled = False
            TXT1.Enabled = False
            TXT2.Enabled = False
            TXT3.Enabled = False
            TXT4.Enabled = False
            TXT5.Enabled = False
            TXT6.Enabled = False
            CmdUpd.Enabled = False
            Close()
       End If

    End Sub

    Private Sub CmdRR_Click(sender As Object, e As EventArgs) Handles CmdRR.Click
        Dim msgans As Short, Midokan As Boolean

        ' Mirrors CmdLL_Click, using id_p2 and lock value 0, and reopens the fields before
        ' closing.
        KaijoSet = False
        id_p2.ShowDialog()
        If KaijoSet Then
            Midokan = UserServerLockSet(UserCode, 0)
            KanriSet()
            msgans = MsgBox("解除しました。", MsgBoxStyle.Information, "処理結果")
            LB10.Text = "未設定"
            CmdRR.Enabled = False
            CmdLL.Enabled = True
            TXT1.Enabled = True
            TXT2.Enabled = True
            TXT3.Enabled = True
            TXT4.Enabled = True
            TXT5.Enabled = True
            TXT6.Enabled = True
            CmdUpd.Enabled = True
            Close()
        End If

    End Sub

End Class
