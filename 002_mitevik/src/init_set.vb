''' <summary>
''' Form for restoring settings to their factory state, available only when the global IdLock is not
''' 1 and the check box is ticked. A left mouse press on the button asks for confirmation, runs
''' KanriInit then HoniDataInit, tells the user to start the program again, and ends the
''' application.
''' </summary>
Public Class init_set

    Private Sub CK1_CheckedChanged(sender As Object, e As EventArgs) Handles CK1.CheckedChanged
        ' The button follows the check box exactly, so the reset needs a deliberate tick first.
        If CK1.Checked Then
            CmdU.Enabled = True
        Else
            CmdU.Enabled = False
        End If

    End Sub

    Private Sub init_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When IdLock is 1 the check box is disabled and LB1 is shown, so CmdU cannot be enabled
        ' from here.
        If IdLock = 1 Then
            CK1.Enabled = False
            LB1.Visible = True
        Else
            CK1.Enabled = True
            LB1.Visible = False
        End If
    End Sub

    Private Sub init_set_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()

    End Sub

    Private Sub CmdU_MouseDown(sender As Object, e As MouseEventArgs) Handles CmdU.MouseDown
        Dim Btn As Short

        ' The reset runs on MouseDown, and only for the left button.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'まず、左クリック（通常の操作）の場合
            Btn = MsgBox("設定データを出荷時に戻します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
            If Btn = vbYes Then
                '管理情報の初期化
                Call KanriInit()
                '本体情報の初期化
                Call HoniDataInit()

                Btn = MsgBox("設定を出荷時に戻しました。" & vbCrLf & "再度、立ち上げてください。", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "処理結果")
                '処理中断とする
                Me.Close()
                Application.Exit()
            End If
        End If
    End Sub

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click

    End Sub

End Class
