''' <summary>
''' Edits the operation settings: a read time of 1 to 10, whether Shift is part of the release key,
''' and which function key (F1–F12, or 無 for none) goes with it. On load, KanriRead fills the shared
''' values ReadTime, kaijokey1 and kaijokey2, which are then copied into the controls. The update
''' button copies them back, requires at least Shift or a function key, and calls KanriSet before
''' closing. A separate button lists the installed speech voices and speaks samples with them.
''' </summary>
Public Class dousa_set
    Private predat
    Private Sub dousa_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DropDownList stops the user typing a key name, so only the listed entries can be chosen.
        ControlKeyCombo.DropDownStyle = ComboBoxStyle.DropDownList
        With ControlKeyCombo
            .Items.Add("F1")
            .Items.Add("F2")
            .Items.Add("F3")
            .Items.Add("F4")
            .Items.Add("F5")
            .Items.Add("F6")
            .Items.Add("F7")
            .Items.Add("F8")
            .Items.Add("F9")
            .Items.Add("F10")
            .Items.Add("F11")
            .Items.Add("F12")
            .Items.Add("無")
        End With
        '設定読込
        KanriRead()
        TXT1.Text = ReadTime
        If kaijokey1 Then
            ShiftCheck.Checked = True
        Else
            ShiftCheck.Checked = False
        End If
        ControlKeyCombo.Text = kaijokey2
    End Sub
    Private Sub dousa_set_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub CmdUpd_Click(sender As Object, e As EventArgs) Handles CmdUpd.Click
        '設定保存
        ReadTime = CByte(TXT1.Text)
        If ShiftCheck.Checked Then
            kaijokey1 = True
        Else
            kaijokey1 = False
        End If
        kaijokey2 = ControlKeyCombo.Text
        ' Example: with Shift unchecked and 無 chosen there would be no key at all, so Shift is
        ' forced on before KanriSet saves, while kaijokey2 stays 無.
        If kaijokey1 = False And ControlKeyCombo.Text = "無" Then
            MsgBox("Shift無+Funtion無の設定はできません" & vbCrLf & "Shift有にしました。", vbInformation + vbOKOnly, "制限")
            kaijokey1 = True
        End If
        KanriSet()
        MsgBox("設定を登録しました。", vbInformation + vbOKOnly, "登録")
        Me.Close()

    End Sub

    Private Sub TXT1_TextChanged(sender As Object, e As EventArgs) Handles TXT1.TextChanged

    End Sub

    Private Sub TXT1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TXT1.Validating
        ' OrElse keeps the numeric comparison from running on non-numeric text. The text is
        ' compared to 1 and 10 as a number, so 0 or 10.5 are rejected, and the value saved on
        ' Enter is put back.
        If Not IsNumeric(TXT1.Text) OrElse (TXT1.Text < 1 Or 10 < TXT1.Text) Then
            MsgBox("値が不正です。(1～10)", MsgBoxStyle.Exclamation, "範囲外")
            TXT1.Text = predat
            e.Cancel = True
        Else

        End If
    End Sub

    Private Sub TXT1_Enter(sender As Object, e As EventArgs) Handles TXT1.Enter
        TXT1.SelectionStart = 0
        TXT1.SelectAll()
        ' Remembers the value on entry so that Validating can restore it when new input is
        ' rejected.
        predat = TXT1.Text
    End Sub

    Private Sub VoiceEngineButton_Click(sender As Object, e As EventArgs) Handles VoiceEngineButton.Click
        Dim JPMoudle = CreateObject("SAPI.SpVoice")
        ' Shows one message box per installed voice, numbered from 0, before anything is spoken.
        For I1 = 0 To JPMoudle.GetVoices.Count - 1
            MsgBox(I1 & ":" & JPMoudle.GetVoices.Item(I1).GetDescription)
        Next
        JPMoudle.Voice = JPMoudle.GetVoices.Item(0)
        JPMoudle.Speak("こんにちは。私の名前ははるかです。")

        ' Item(1) is there only when at least two voices are installed.
        If JPMoudle.GetVoices.Count > 1 Then
            JPMoudle.Voice = JPMoudle.GetVoices.Item(1)
            JPMoudle.Speak("my name is taro.")
        End If
        JPMoudle = Nothing
    End Sub
End Class
