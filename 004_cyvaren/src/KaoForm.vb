''' <summary>
''' Shows FaceText in a label on a form whose near-black background is drawn transparent, with font
''' settings from shared values and a position offset from MainXX/MainYY. KaoLifeTimer closes the
''' form after FaceTime ticks. In mode 1 KaoBlinkTimer also flickers the label; in mode 2
''' KaoSlideTimer moves the form left from ScreenWidth at a random height and closes it once it is
''' off-screen. A FaceTime of 255 starts none of these timers, and closing always disposes the form.
''' </summary>
Public Class KaoForm
    Private KaoTmCnt As Short
    Private XX7 As Short
    Private YY7 As Short
    Private MEWW7 As Short
    Private MEHH7 As Short

    Private Sub KaoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        '初期位置の設定
        KaoLabel.Left = 0
        KaoLabel.Top = 0

        '処理タイマー指定
        If Not FaceTime = 255 Then
            Me.KaoLifeTimer.Enabled = True '停止タイマー
        End If
        '顔文字書体指定
        Me.KaoLabel.ForeColor = System.Drawing.ColorTranslator.FromWin32(KaoFontCol)
        ' Only the four 0/1 combinations are handled; any other KaoFontBold or KaoFontItalic value
        ' keeps the label's existing font.
        If KaoFontBold = 1 And KaoFontItalic = 1 Then
            Me.KaoLabel.Font = New Font(KaoFontName, KaoFontSize, FontStyle.Bold Or FontStyle.Italic)
        End If
        If KaoFontBold = 1 And KaoFontItalic = 0 Then
            Me.KaoLabel.Font = New Font(KaoFontName, KaoFontSize, FontStyle.Bold)
        End If
        If KaoFontBold = 0 And KaoFontItalic = 1 Then
            Me.KaoLabel.Font = New Font(KaoFontName, KaoFontSize, FontStyle.Italic)
        End If
        If KaoFontBold = 0 And KaoFontItalic = 0 Then
            Me.KaoLabel.Font = New Font(KaoFontName, KaoFontSize)
        End If
        '内容指定
        Me.KaoLabel.Text = FaceText
        KaoLabel.Refresh()
        '
        Application.DoEvents()
        '
        '位置を指定
        Me.Left = MainXX + FaceLeft
        Me.Top = MainYY + FaceTop
        Me.Height = KaoLabel.Height + 1
        Me.Width = KaoLabel.Width + 1
        '
        '表示の指定
        '１　-消滅
        If FaceHyoMode = 1 And Not FaceTime = 255 Then
            Me.KaoBlinkTimer.Enabled = True
        End If
        '0923
        If FaceHyoMode = 2 And Not FaceTime = 255 Then
            MEWW7 = Me.Width
            MEHH7 = Me.Height
            Randomize()
            ' Random top within the main height: with MainHeight 600 and a form 40 high,
            ' Int(Rnd*560) gives 0 to 559, so the whole form stays inside that height.
            Top = CInt(Int((Rnd() * (MainHeight - MEHH7))))
            ' The face starts at ScreenWidth and moves left.
            Left = ScreenWidth
            KaoSlideTimer.Enabled = True
        End If
        'into
        '透過色を指定
        Me.BackColor = Color.FromArgb(0, 0, 1) '黒
        Me.TransparencyKey = Color.FromArgb(0, 0, 1)

    End Sub

    Private Sub KaoLifeTimer_Tick(sender As Object, e As EventArgs) Handles KaoLifeTimer.Tick
        '停止タイマーカウント
        KaoTmCnt = CShort(KaoTmCnt + 1)
        If KaoTmCnt >= FaceTime Then
            Me.Close()
            Me.KaoLifeTimer.Enabled = False
        End If

    End Sub

    Private Sub KaoLabel_Click(sender As Object, e As EventArgs) Handles KaoLabel.Click

    End Sub


    Private Sub KaoForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub KaoBlinkTimer_Tick(sender As Object, e As EventArgs) Handles KaoBlinkTimer.Tick
        '表示反転
        KaoLabel.Visible = Not KaoLabel.Visible
    End Sub

    Private Sub KaoSlideTimer_Tick(sender As Object, e As EventArgs) Handles KaoSlideTimer.Tick
        'into
        Me.Left = Me.Left - 10

        ' Left drops by 10 per tick from ScreenWidth; a 120-wide form stops at the first Left
        ' below -120, when its right edge has passed x = 0.
        If Me.Left < -MEWW7 Then
            Me.KaoSlideTimer.Enabled = False
            Me.Close()
        End If

    End Sub

End Class
