''' <summary>
''' Shows ManImg in a picture box sized ManWidth by ManHeight, on a form one pixel larger, offset
''' from MainXX/MainYY, with its near-black background drawn transparent. LifeTimer closes the form
''' after ManDisplayTime ticks and BlinkTimer toggles the picture's visibility; ManHyoMode and
''' ManDisplayTime choose which of them start. Closing disposes the form.
''' </summary>
Public Class ManForm
    Private ManTmCnt As Integer 'タイマーのカウンター

    Private Sub ManForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ManPicture.Left = 0
        ManPicture.Top = 0
        ManPicture.Width = ManWidth
        ManPicture.Height = ManHeight
        '
        Application.DoEvents()
        '
        '位置を指定
        Me.Left = MainXX + ManLeft
        ' The Short sum throws if it is outside -32768..32767.
        Me.Top = MainYY + ManTop
        Me.Width = ManWidth + 1
        Me.Height = ManHeight + 1
        ManPicture.Refresh()
        '
        '表示の指定
        '１－１　消費中
        ManPicture.Image = ManImg
        Application.DoEvents()
        '消滅タイマー
        If ManHyoMode = 0 Or ManHyoMode = 1 And Not ManDisplayTime = 255 Then
            Me.LifeTimer.Enabled = True
        End If
        '明滅タイマー
        If ManHyoMode = 1 And Not ManDisplayTime = 256 Then
            Me.BlinkTimer.Enabled = True
        End If
        '透過色を指定
        Me.BackColor = Color.FromArgb(0, 0, 1) '黒
        Me.TransparencyKey = Color.FromArgb(0, 0, 1)

    End Sub

    Private Sub ManForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub LifeTimer_Tick(sender As Object, e As EventArgs) Handles LifeTimer.Tick
        ManTmCnt += 1
        If ManTmCnt >= ManDisplayTime Then
            Me.Close()
            LifeTimer.Enabled = False
        End If

    End Sub

    Private Sub ManPicture_Click(sender As Object, e As EventArgs) Handles ManPicture.Click
    End Sub

    Private Sub BlinkTimer_Tick(sender As Object, e As EventArgs) Handles BlinkTimer.Tick
        '表示反転
        ManPicture.Visible = Not ManPicture.Visible
    End Sub

End Class
