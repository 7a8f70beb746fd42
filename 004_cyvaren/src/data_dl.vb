''' <summary>
''' Shows downloaded data and lets the user refresh it. On load, controls named with a prefix and a
''' number are collected into arrays, and click handlers are attached. When the form is shown,
''' server data is read, a download runs only if DownLoadFlg is False, and DlDataHYO fills the
''' controls from shared arrays. The update button clears the shared images and downloads again.
''' Clicking a picture opens ImageViewForm with the image and its number, and clicking a text box
''' plays a numbered wav file if its check box is ticked.
''' </summary>
Public Class data_dl
    Dim PFDataX() As Byte
    Dim PFDataKAK As String
    Dim MFData(15)
    Dim VFData(15)
    Dim PicAA(15) As PictureBox
    Dim PicBB(15) As PictureBox
    ''' <summary>
    ''' Only indexes 0 to 15 are filled by the load handler, so the last slot stays Nothing.
    ''' </summary>
    Dim Ttt(16) As TextBox
    Dim Txx(31) As TextBox
    Dim Ckk(16) As CheckBox

    Private Sub data_dl_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim a As String

        For i As Integer = 0 To 15
            a = "PIC" & i
            PicAA(i) = Controls(a)
            a = "PXC" & i
            PicBB(i) = Controls(a)
            a = "TXT" & i
            Ttt(i) = Controls(a)
            a = "ck" & i
            Ckk(i) = Controls(a)
        Next

        For j As Integer = 0 To 31
            a = "TXX" & j
            Txx(j) = Controls(a)
        Next

        ' The handlers pass these arrays to CtrlArr.GetIndex, so the arrays are filled before any
        ' handler is attached.
        For k As Integer = 0 To 15
            AddHandler PicAA(k).MouseClick, AddressOf PicAA_MouseClick
            AddHandler PicBB(k).MouseClick, AddressOf PicBB_MouseClick
            AddHandler Ttt(k).MouseClick, AddressOf Ttt_MouseClick
        Next

        KanriRead()
        ConnectSet()

    End Sub

    Private Sub DlDataHYO()

        ' Any error jumps to L0, whose message includes i0 at the point of failure; a failure on
        ' the seventh picture shows 6.
        On Error GoTo L0

        Dim i As Short
        Dim i0 As Byte

        For i0 = 0 To 15
            ' Only a flag of exactly 1 shows the image; any other value clears the box.
            If PersonFlags(i0) = 1 Then
                PicAA(i0).Image = PPIC(i0)
            Else
                PicAA(i0).Image = Nothing
            End If
            If MarkerFlags(i0) = 1 Then
                PicBB(i0).Image = MPIC(i0)
            Else
                PicBB(i0).Image = Nothing
            End If
            If VoiceFlags(i0) = 1 Then
                Ckk(i0).Checked = True
            Else
                Ckk(i0).Checked = False
            End If
            Ttt(i0).Text = TalkTxt(i0)
        Next

        For i0 = 0 To 31
            Txx(i0).Text = KaoTxt(i0)
        Next

        Exit Sub
L0:
        i = MsgBox("画像データがない又は対応していない可能性があります。" & CStr(i0) & ")",
            MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "表示エラー")

    End Sub
    Private Sub PicAA_MouseClick(sender As Object, e As MouseEventArgs)

        Dim i As Integer

        i = CtrlArr.GetIndex(sender, PicAA)

        If e.Button = MouseButtons.Left Then
            HyoImg = PicAA(i).Image
            HyoImgNo = i
            ImageViewForm.ShowDialog()
        End If

    End Sub
    Private Sub PicBB_MouseClick(sender As Object, e As MouseEventArgs)

        Dim i As Integer

        i = CtrlArr.GetIndex(sender, PicBB)

        If e.Button = MouseButtons.Left Then
            HyoImg = PicBB(i).Image
            ' PicBB images are numbered 16 to 31, after the PicAA range of 0 to 15, so index 3
            ' gives 19.
            HyoImgNo = i + 16
            ImageViewForm.ShowDialog()
        End If

    End Sub
    Private Sub Ttt_MouseClick(sender As Object, e As MouseEventArgs)

        Dim i As Integer
        Dim nam As String
        i = CtrlArr.GetIndex(sender, Ttt)

        If e.Button = MouseButtons.Left Then
            If Ckk(i).Checked = True Then
                ' The index is padded to two digits, so index 3 plays voice03.wav from the
                ' application folder.
                nam = My.Application.Info.DirectoryPath & "\voice" & Strings.Right("00" & CStr(i), 2) & ".wav"
                My.Computer.Audio.Play(nam)

            End If
        End If

    End Sub
    Private Sub CmdUpd_Click(sender As Object, e As EventArgs) Handles CmdUpd.Click

        Dim re As Boolean
        Dim j As Byte
        Dim i As Short

        i = MsgBox("データをダウンロードしますか？",
MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")

        If i = vbYes Then

            Application.DoEvents()

            ' Shared images are cleared first, so an image the download does not replace cannot
            ' stay on screen.
            For j = 0 To 15
                PPIC(j) = Nothing
                MPIC(j) = Nothing
            Next

            DownLoadData()
            DlDataHYO()

            re = ServerCmdOk(0)
            ' DnLoadCnt takes HoniCnt before KanriSet runs.
            DnLoadCnt = HoniCnt
            KanriSet()

            i = MsgBox("ダウンロードしました。", MsgBoxStyle.Information, "処理結果")

        End If

    End Sub

    Private Sub data_dl_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        LB5.Visible = True
        LB5.Text = ">>>データチェック中 >>>"
        Application.DoEvents()

        ReadSvData1()
        ' UpLoadTM is reset after ReadSvData1 and is formatted into LB1 below.
        UpLoadTM = ""
        ' The download runs only while DownLoadFlg is False; later showings display the data
        ' already held.
        If DownLoadFlg = False Then

            LB5.Text = ">>>最新データをダウンロード中 >>>"
            Application.DoEvents()

            DownLoadData()

            DownLoadFlg = True
            DnLoadCnt = HoniCnt
            KanriSet()

        End If

        DlDataHYO()

        LB1.Text = "アップロード日時" & "　" & FormatDateTimeDisplay(UpLoadTM)
        LB2.Text = "データシリアル" & "　　" & HoniCnt

        LB5.Visible = False

    End Sub

End Class
