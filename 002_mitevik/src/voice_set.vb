''' <summary>
''' A dialog that edits nine shared sound settings: three sound volumes, three PC sound volumes and
''' three PC sound speeds, each held in a DomainUpDown. On load it reads the settings, shows them
''' and chains the nine boxes so that focus and the arrow keys move through them in order. The
''' focused box's index is kept in VoiceIK. The test button plays the current file or text with the
''' focused box's value. The register button writes all nine values back to the shared variables
''' after confirmation, calls HoniDataSet and closes the form.
''' </summary>
Public Class voice_set
    Dim VoiceIK As Byte
    Dim DUPP(9) As String
    Dim DUPX(9) As DomainUpDown

    Private Sub voice_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For I As Byte = 1 To 9
            ' Slots 1 to 9 are used; slot 0 stays empty. Controls DUPD1 to DUPD9 must sit directly
            ' on the form, or the lookup returns Nothing and the AddHandler below fails.
            DUPP(I) = "DUPD" & CStr(I)
            DUPX(I) = Me.Controls(DUPP(I))
        Next
        '
        For I As Byte = 1 To 9
            AddHandler DUPX(I).GotFocus, AddressOf DUPX_GotFocus
            AddHandler DUPX(I).KeyDown, AddressOf DUPX_KeyDown
        Next
        '
        HoniDataRead()
        HonidataHyo()
        ' The first box starts highlighted to match the VoiceIK that the test button reads.
        DUPX(1).BackColor = Color.Azure
        LB1.Text = "トーク音声 №" & VoiceNo
        LB2.Text = "テキスト [" & VoiceTXT & "]"
        LB3.Text = "ファイル [" & VoiceFLName & "]"
        VoiceDoFlg = False
    End Sub

    Private Sub HonidataHyo()
        DUPX(1).Text = SndVol1
        DUPX(2).Text = SndVol2
        DUPX(3).Text = SndVol3
        DUPX(4).Text = PCSndVol1
        DUPX(5).Text = PCSndVol2
        DUPX(6).Text = PCSndVol3
        DUPX(7).Text = PCSndSpeed1
        DUPX(8).Text = PCSndSpeed2
        DUPX(9).Text = PCSndSpeed3

    End Sub

    Private Sub DUPD3_SelectedItemChanged(sender As Object, e As EventArgs) Handles DUPD3.SelectedItemChanged
    End Sub

    Private Sub DUPX_GotFocus(sender As Object, e As EventArgs)
        Dim IK As Integer = CtrlArr.GetIndex(sender, DUPX)
        ' VoiceIK keeps the last focused box, so the test button still knows it after the button
        ' takes focus.
        VoiceIK = CByte(IK)
        For J As Integer = 1 To 9
            DUPX(J).BackColor = Color.White
        Next
        DUPX(IK).BackColor = Color.Azure
    End Sub

    Private Sub DUPD3_QueryContinueDrag(sender As Object, e As QueryContinueDragEventArgs) Handles DUPD3.QueryContinueDrag
    End Sub

    Private Sub DUPX_KeyDown(sender As Object, e As KeyEventArgs)
        Dim IK As Integer = CtrlArr.GetIndex(sender, DUPX)
        ' Enter and Down move to the next box, and Up moves to the previous one. At box 9 or box 1
        ' focus stays put, but the key is still marked handled.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            If IK < 9 Then
                DUPX(IK + 1).Focus()
            End If
        Else
            If e.KeyCode = Keys.Up Then
                e.Handled = True
                If IK > 1 Then
                    DUPX(IK - 1).Focus()
                End If
            Else
            End If
        End If

    End Sub

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim r As Short
        Dim MSGX As String = "設定を登録しますか？"
        r = MsgBox(MSGX, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
        If r = MsgBoxResult.No Then
            Exit Sub
        End If
        ' CByte throws if a box's text is not a whole number from 0 to 255. It rounds fractions,
        ' so "2.5" becomes 2.
        SndVol1 = CByte(DUPX(1).Text)
        SndVol2 = CByte(DUPX(2).Text)
        SndVol3 = CByte(DUPX(3).Text)
        PCSndVol1 = CByte(DUPX(4).Text)
        PCSndVol2 = CByte(DUPX(5).Text)
        PCSndVol3 = CByte(DUPX(6).Text)
        PCSndSpeed1 = CByte(DUPX(7).Text)
        PCSndSpeed2 = CByte(DUPX(8).Text)
        PCSndSpeed3 = CByte(DUPX(9).Text)
        '
        HoniDataSet()
        Close()
    End Sub

    Private Sub CmdX_Click(sender As Object, e As EventArgs) Handles CmdX.Click
        Select Case VoiceIK
            Case 1
                ' The value is scaled by 100, so a text of "0.5" gives 50.
                Dim dp As Short = CShort(100 * CDbl(DUPX(1).Text))
                Call VoiceWavGo(VoiceFLName, dp, 0)
            Case 2
                Dim dp As Short = CShort(100 * CDbl(DUPX(2).Text))
                Call VoiceWavGo(VoiceFLName, dp, 0)
            Case 3
                Dim dp As Short = CShort(100 * CDbl(DUPX(3).Text))
                Call VoiceWavGo(VoiceFLName, dp, 0)
            Case 4
                Dim dp1 As Short = CShort(10 * CDbl(DUPX(4).Text))
                ' Cases 4 to 6 scale their volume by 10 and take dp2 from box 8 minus 5. For
                ' example, "3" and "5" give 30 and 0.
                Dim dp2 As Short = CShort(CDbl(DUPX(8).Text) - 5)
                Call VoiceAuto(VoiceTXT, dp1, dp2)
            Case 5
                Dim dp1 As Short = CShort(10 * CDbl(DUPX(5).Text))
                Dim dp2 As Short = CShort(CDbl(DUPX(8).Text) - 5)
                Call VoiceAuto(VoiceTXT, dp1, dp2)
            Case 6
                Dim dp1 As Short = CShort(10 * CDbl(DUPX(6).Text))
                Dim dp2 As Short = CShort(CDbl(DUPX(8).Text) - 5)
                Call VoiceAuto(VoiceTXT, dp1, dp2)
            Case 7
                Dim dp1 As Short = CShort(10 * CDbl(DUPX(4).Text))
                ' Cases 7 to 9 take dp2 as Int(1.6 × speed) − 8. For example, "10" gives 16 − 8 =
                ' 8.
                Dim dp2 As Short = CShort(Int(1.6 * CDbl(DUPX(7).Text)) - 8)
                Call VoiceAuto(VoiceTXT, dp1, dp2)
            Case 8
                Dim dp1 As Short = CShort(10 * CDbl(DUPX(4).Text))
                Dim dp2 As Short = CShort(Int(1.6 * CDbl(DUPX(8).Text)) - 8)
                Call VoiceAuto(VoiceTXT, dp1, dp2)
            Case 9
                Dim dp1 As Short = CShort(10 * CDbl(DUPX(4).Text))
                Dim dp2 As Short = CShort(Int(1.6 * CDbl(DUPX(9).Text)) - 8)
                Call VoiceAuto(VoiceTXT, dp1, dp2)
        End Select
    End Sub


    Private Sub voice_set_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' VoiceWavClose is called only when VoiceDoFlg is True. Load clears the flag, so it stays
        ' False unless something sets it while the form is open.
        If VoiceDoFlg Then
            Call VoiceWavClose()
        End If
        Me.Dispose()
    End Sub
End Class
