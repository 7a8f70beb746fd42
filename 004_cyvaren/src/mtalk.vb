' Shows the text TalkT near the main window, using the global talk font settings, with the window
' sized to the label. TalkHyo2 picks the behaviour: 0 closes after a timer, 1 also blinks, and 2
' slides leftward from ScreenWidth at a random height. A TalkTM of 255 starts none of these
' timers.
Imports System.Drawing.Color

Public Class mtalk
    Dim TalkTmCnt As Short
    Dim XX7 As Short, YY7 As Short, MEWW7 As Short, MEHH7 As Short

    Private Sub mtalk_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LBTALK.ForeColor = ColorTranslator.FromWin32(TalkFontCol)
        If TalkFontBold = 1 And TalkFontItalic = 1 Then LBTALK.Font = New Font(TalkFontName, CSng(TalkFontSize), FontStyle.Bold Or FontStyle.Italic)
        If TalkFontBold = 1 And TalkFontItalic = 0 Then LBTALK.Font = New Font(TalkFontName, CSng(TalkFontSize), FontStyle.Bold)
        If TalkFontBold = 0 And TalkFontItalic = 1 Then LBTALK.Font = New Font(TalkFontName, CSng(TalkFontSize), FontStyle.Italic)
        If TalkFontBold = 0 And TalkFontItalic = 0 Then LBTALK.Font = New Font(TalkFontName, CSng(TalkFontSize))
        LBTALK.Text = TalkT
        LBTALK.Refresh()
        Application.DoEvents()
        LBTALK.Left = 0
        LBTALK.Top = 0
        ' Each tick adds one to TalkTmCnt, so TalkTM counts ticks; with TalkTM 5 the window closes
        ' on the fifth tick.
        If TalkHyo2 <= 1 And TalkTM <> 255 Then LifetimeTimer.Enabled = True
        Me.Left = MainXX + TalkXX
        Me.Top = MainYY + TalkYY
        ' The size is read after the refresh and message pump, one pixel larger than the label.
        Me.Height = LBTALK.Height + 1
        Me.Width = LBTALK.Width + 1
        If TalkHyo2 = 1 And TalkTM <> 255 Then BlinkTimer.Enabled = True
        If TalkHyo2 = 2 And TalkTM <> 255 Then
            MEWW7 = Width : MEHH7 = Height
            Randomize()
            ' With MainHeight 400 and height 100, the top falls between MainYY and MainYY+299.
            Me.Top = MainYY + Int(Rnd() * (MainHeight - MEHH7))
            Me.Left = ScreenWidth
            SlideTimer.Enabled = True
        End If

        ' The near-black colour is both background and transparency key, so only the label stays
        ' visible.
        BackColor = FromArgb(0, 0, 1)
        TransparencyKey = FromArgb(0, 0, 1)

    End Sub

    Private Sub LifetimeTimer_Tick(sender As Object, e As EventArgs) Handles LifetimeTimer.Tick
        TalkTmCnt += 1
        If TalkTmCnt >= TalkTM Then
            Me.Close()
            LifetimeTimer.Enabled = False
        End If
    End Sub

    Private Sub mtalk_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub

    Private Sub BlinkTimer_Tick(sender As Object, e As EventArgs) Handles BlinkTimer.Tick
        LBTALK.Visible = Not LBTALK.Visible
    End Sub

    Private Sub SlideTimer_Tick(sender As Object, e As EventArgs) Handles SlideTimer.Tick
        Me.Left = Me.Left - 10
        ' At 10 pixels per tick, the window closes once its whole width has passed left of zero.
        If Me.Left < -MEWW7 Then SlideTimer.Enabled = False : Me.Close() : Exit Sub
    End Sub

    Private Sub mtalk_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub
End Class
