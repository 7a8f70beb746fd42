''' <summary>
''' Lets the user choose up to sixteen image files, one per picture box named Pic0 to Pic15, then
''' saves the chosen paths into either the PFNM or the MFNM set, depending on GamSetFlg. On load it
''' reads stored settings and copies the active path set into UseFNM. It then attaches one click
''' handler to every box and previews each file that exists. A click selects a box by index, and a
''' left click also opens a file dialog; every click refreshes the name, size and dimension labels.
''' The clear buttons change only UseFNM and Gexists, and the shared arrays change only when the
''' update button is confirmed.
''' </summary>
Public Class chara_set

    Dim SELPIC As Integer
    Dim RE_START As Boolean
    ''' <summary>
    ''' Index of the selected box, or -99 until a box has been clicked.
    ''' </summary>
    Dim Gindex As Short
    Dim UseFNM(15) As String
    ''' <summary>
    ''' True only while a slot holds a loaded image, so FileProHyo skips reading the size and
    ''' dimensions of empty slots.
    ''' </summary>
    Dim Gexists(15) As Boolean
    Dim PicBk(15) As PictureBox

    ''' <summary>
    ''' Must run after Load has filled PicBk, since it writes into those boxes.
    ''' </summary>
    Private Sub GamSet()
        For I As Short = 0 To 15
            If IO.File.Exists(UseFNM(I)) = True Then
                PicBk(I).Image = Image.FromFile(UseFNM(I))
                Gexists(I) = True
            Else
                Gexists(I) = False
            End If
        Next I
        LB11.Text = "ファイル名 :　-"
        LB12.Text = "ファイルサイズ : -"
        LB13.Text = "横 : -"
        LB14.Text = "縦 : -"
    End Sub

    Private Sub PicBk_MouseClick(sender As Object, e As MouseEventArgs)
        Dim IDX As Integer = maru_c_main.CtrlArr.GetIndex(sender, PicBk)
        Gindex = IDX
        ' All borders are reset so that only the selected box shows the single border.
        For I = 0 To 15
            PicBk(I).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Next I
        PicBk(IDX).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        If e.Button = MouseButtons.Middle Then
            FileProHyo()
        ElseIf e.Button = MouseButtons.Right Then
            FileProHyo()
        ElseIf e.Button = MouseButtons.Left Then
            ' The file is picked before the labels are refreshed, so they describe the new choice.
            GamFileSel()
            FileProHyo()
        End If
    End Sub

    Private Sub FileProHyo()
        ' Labels are reset first, so an empty slot shows dashes and only its number.
        LB11.Text = "ファイル名 :　-"
        LB12.Text = "ファイルサイズ : -"
        LB13.Text = "横 : -"
        LB14.Text = "縦 : -"
        LB10.Text = "NO-" & CStr(Gindex + 1)
        If Gexists(Gindex) = False Then
            Exit Sub
        End If
        LB11.Text = "ファイル名 : " & UseFNM(Gindex)
        ' The "#,###" format groups thousands, so 123456 bytes is shown as "123,456 Byte".
        LB12.Text = "ファイルサイズ : " & Format(FileLen(UseFNM(Gindex)), "#,###") & " Byte"
        ' PIC99 is hidden and uses AutoSize; Mono does not resize a hidden AutoSize box, so its size
        ' is set to the image's preferred size, and its Width and Height are shown as the image size.
        If PIC99.Image IsNot Nothing Then PIC99.Image.Dispose()
        PIC99.Image = Image.FromFile(UseFNM(Gindex))
        PIC99.Size = PIC99.PreferredSize
        LB13.Text = "横 : " & CStr(PIC99.Width) & " dot"
        LB14.Text = "縦 : " & CStr(PIC99.Height) & " dot"
    End Sub

    Private Sub GamFileSel()
        Dim OFD As New OpenFileDialog
        OFD.InitialDirectory = PFNM(Gindex)
        OFD.Filter = "画像ﾌｧｲﾙ(BMP/GIF/JPG)|*.BMP;*.GIF;*.JPG;*.PNG|すべてのファイル(*.*)|*.*"
        OFD.FilterIndex = 1
        OFD.RestoreDirectory = True
        If OFD.ShowDialog() = DialogResult.OK Then
            Dim lngLen As Integer = FileLen(OFD.FileName)
            ' Files over 1,000,000 bytes are refused and the slot keeps its old image; for
            ' example, 1,250,000 bytes is reported as "1.25 MB".
            If lngLen > 1000000 Then
                Dim Rstr As Short = MsgBox("1MBバイト以上の画像は設定できません。" & vbCrLf & "[ " & Format(lngLen / 1000000, "0.##") & " MB ]" _
                                           , MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "サイズ制限")
                Exit Sub
            End If
            UseFNM(Gindex) = OFD.FileName
            If PicBk(Gindex).Image IsNot Nothing Then PicBk(Gindex).Image.Dispose()
            PicBk(Gindex).Image = Image.FromFile(UseFNM(Gindex))
            Gexists(Gindex) = True
        End If
        ' Lets the form repaint after the dialog closes, before FileProHyo reads the file.
        Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub CmdUpd_Click(sender As Object, e As EventArgs) Handles CmdUpd.Click
        '更新
        Dim Rstr As Short
        ' Any error while saving shows its description and leaves the form open.
        On Error GoTo Koekigaetyo_err

        Rstr = MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "確認")
        If Rstr <> vbYes Then Exit Sub

        ' A GamSetFlg of 0 writes the PFNM set, and any other value writes the MFNM set.
        If GamSetFlg = 0 Then
            With Me
                For I = 0 To 15
                    PFNM(I) = UseFNM(I)
                    If IO.File.Exists(PFNM(I)) Then
                        ' The last three characters of the path, lowercased, become the extension,
                        ' so "b.PNG" gives "png" and "b.jpeg" gives "peg".
                        PFNMKAK(I) = LCase(A_string.Right(PFNM(I), 3))
                        PFLG(I) = 1
                    Else
                        PFNMKAK(I) = ""
                        PFLG(I) = 0
                    End If
                Next I
            End With
        Else
            With Me
                For I = 0 To 15
                    MFNM(I) = UseFNM(I)
                    If IO.File.Exists(MFNM(I)) Then
                        MFNMKAK(I) = LCase(A_string.Right(MFNM(I), 3))
                        MFLG(I) = 1
                    Else
                        MFNMKAK(I) = ""
                        MFLG(I) = 0
                    End If
                Next I
            End With
        End If
        ' Runs only after every slot of the chosen set has been rewritten.
        HoniDataSet()
        Rstr = MsgBox("登録しました！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "画像")
        Me.Close()
        Exit Sub

Koekigaetyo_err:
        Rstr = MsgBox("登録時エラー！ " & vbCrLf & Err.Description, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Exclamation, "エラー")

    End Sub

    Private Sub CmdClr1_Click(sender As Object, e As EventArgs) Handles CmdClr1.Click
        '選択されたレコードを消す
        Dim Rstr As Short
        ' -99 means no box has been clicked since the form loaded.
        If Gindex = -99 Then
            Rstr = MsgBox("画像が選択されていません！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "未選択")
            Exit Sub
        Else
            Rstr = MsgBox("NO-" & CStr(Gindex + 1) & "の画像をクリアしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
            If Rstr <> vbYes Then Exit Sub
        End If
        UseFNM(Gindex) = ""
        PicBk(Gindex).Image = Nothing
        Gexists(Gindex) = False
    End Sub
    Private Sub CmdClr2_Click(sender As Object, e As EventArgs) Handles CmdClr2.Click
        'すべて消す
        Dim Rstr As Short
        Rstr = MsgBox("すべての画像をクリアしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
        If Rstr <> vbYes Then Exit Sub
        For I As Short = 0 To 15
            UseFNM(I) = ""
            PicBk(I).Image = Nothing
            Gexists(I) = False
        Next I
    End Sub

    Private Sub chara_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both reads run first, because GamSetFlg, PFNM and MFNM are used just below.
        KanriRead()
        HoniDataRead()

        Dim strCtrlName As String
        If GamSetFlg = 0 Then
            Me.Text = "キャラ設定"
            For I As Short = 0 To 15
                UseFNM(I) = PFNM(I)
            Next I
        End If
        If GamSetFlg = 1 Then
            Me.Text = "漫符設定"
            For I As Short = 0 To 15
                UseFNM(I) = MFNM(I)
            Next I

        End If
        RE_START = False

        For J As Short = 0 To 15
            strCtrlName = "Pic" & CStr(J)
            ' Boxes are looked up by name among the form's direct controls, so each of Pic0 to
            ' Pic15 must exist there.
            PicBk(J) = Me.Controls(strCtrlName)
            Gexists(J) = False
        Next J
        For J As Short = 0 To 15
            AddHandler PicBk(J).MouseClick, AddressOf PicBk_MouseClick
        Next J
        GamSet()
        SELPIC = 0
        ' Set after GamSet, so that no box starts out selected.
        Gindex = -99

    End Sub

    Private Sub chara_set_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

End Class
