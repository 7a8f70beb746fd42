''' <summary>
''' Shows the global image HyoImg and fits the window to it. On load it records the box and form
''' sizes, assigns the image and pumps messages. It then rereads the box size and grows the form by
''' the difference. The title numbers indexes 0–15 from 1, and indexes from 16 up from 1 again.
''' </summary>
Public Class ImageViewForm
    Dim PWW5 As Integer, PHH5 As Integer, PWW7 As Integer, PHH7 As Integer, FWW5 As Integer, FHH5 As Integer

    Private Sub ImageBox_Click(sender As Object, e As EventArgs) Handles ImageBox.Click

    End Sub

    Private Sub ImageViewForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PWW5 = ImageBox.Width : PHH5 = ImageBox.Height
        FWW5 = Me.Width : FHH5 = Me.Height

        ImageBox.Image = HyoImg
        Application.DoEvents()
        PWW7 = ImageBox.Width : PHH7 = ImageBox.Height

        If HyoImgNo <= 15 Then
            Me.Text = "キャラクター№" & (HyoImgNo + 1) & "  " & PWW7 & "×" & PHH7
        Else
            Me.Text = "漫符№" & (HyoImgNo - 15)
        End If


        Me.Width = FWW5 + (PWW7 - PWW5)
        Me.Height = FHH5 + (PHH7 - PHH5)

    End Sub

End Class
