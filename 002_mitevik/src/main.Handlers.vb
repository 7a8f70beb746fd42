' Event handlers for the main form: they turn mouse drags, wheel turns, button clicks and radio
' choices into updates of the form's shared fields. The handlers then pass a numeric code to
' CmdSousin, whose Boolean result is always discarded. Picture boxes PCX1 and PCX2 and labels LBH1
' and LBH2 are dragged or resized on screen, and their new positions and sizes are turned back
' through XXchgBack, YYchgBack and ZahyouCh into ChaXX, ManXX, ChaWW and similar fields. TM1 polls
' SousinAdmit, while TM2 to TM4 count ticks to restore LBH1, LBH2 and PCX2 after a display period.
' Closing saves settings through HoniDataSet before main_Closed releases the voice output and the
' form.
Imports System.ComponentModel
Imports System.Threading

Partial Public Class main
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------
    '                キャラドラッグ移動
    '------------------------------------------------------------
    Private Sub PCX1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PCX1.MouseMove

        ' Each move event puts the control where the pointer now is, less the grab offset ChaMsPt1
        ' stored by PCX1_MouseDown. With a grab point of (10,20), the pointer at (15,22) inside
        ' the control and the control at (100,200), the new location is (105,202), so the spot
        ' first grabbed stays under the cursor.
        Dim mspt As Point

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' sender is typed as Object, so .location is reached through late binding; this only
            ' works while Option Strict is off.
            mspt = New Point(e.X - ChaMsPt1.X + sender.location.x, e.Y - ChaMsPt1.Y + sender.location.y)
            sender.location = mspt         '適当
        End If

    End Sub

    ''' <summary>
    ''' Ends a drag started in PCX1_MouseDown. A drop that goes past any edge of the RChaLXX to
    ''' RChaRXX and RChaTYY to RChaDYY box is undone, and nothing is sent. For example, with RChaRXX
    ''' = 640, Left = 600 and Width = 100, the right edge is 700, which is past 640, so the picture
    ''' jumps back to RPreChaXX and RPreChaYY.
    ''' </summary>
    Private Sub PCX1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PCX1.MouseUp
        Me.Cursor = System.Windows.Forms.Cursors.Default
        PCX1.BorderStyle = BorderStyle.FixedSingle

        '##### 指定範囲外に行くなら、もとに戻す #####
        If ((RChaLXX > PCX1.Left) Or (PCX1.Left + PCX1.Width > RChaRXX) Or RChaTYY > PCX1.Top) Or (PCX1.Top + PCX1.Height > RChaDYY) Then
            '##### 一つ前の位置に戻す #####
            PCX1.Left = CInt(RPreChaXX)
            PCX1.Top = CInt(RPreChaYY)
        Else
            ' RChaXX and RChaYY keep the screen position, while ChaXX and ChaYY hold the same
            ' point after XXchgBack and YYchgBack. The ItemLock step below needs the screen
            ' values.
            RChaXX = CShort(PCX1.Left)
            RChaYY = CShort(PCX1.Top)
            ChaXX = XXchgBack(PCX1.Left)
            ChaYY = YYchgBack(PCX1.Top)
            '##### 操作ロック FLAG なら、キャラと一緒に進める　#####
            If ItemLock = True Then
                ' The drag distance is measured against the position saved at MouseDown. Each
                ' linked item (LBH1, LBH2 and PCX2) moves by that same distance, and its stored
                ' coordinates are then recomputed from where it ends up.
                Dim wk1X As Short = RChaXX - RPreChaXX
                Dim wk1Y As Short = RChaYY - RPreChaYY
                '吹き出し
                LBH1.Left += wk1X
                LBH1.Top += wk1Y
                TalkXX = XXchgBack(LBH1.Left)
                TalkYY = YYchgBack(LBH1.Top)
                '顔文字
                LBH2.Left += wk1X
                LBH2.Top += wk1Y
                KaoXX = XXchgBack(LBH2.Left)
                KaoYY = YYchgBack(LBH2.Top)
                '漫符
                PCX2.Left += wk1X
                PCX2.Top += wk1Y
                ManXX = XXchgBack(PCX2.Left)
                ManYY = YYchgBack(PCX2.Top)
            End If
            ' stmsg is set before CmdSousin(10), so it is in place by the time the command code is
            ' sent.
            stmsg = "キャラ(移動) " & ChaXX & "." & ChaYY
            Dim wkb1 As Boolean = CmdSousin(10)

            ' Writes the new coordinates and the left and right limits into LH1.
            LH1.Text = "Chaxx:" & ChaXX & "/" & "Chayy:" & ChaYY & "  RChaLxx:" & RChaLXX & "/" & "RchaRyy:" & RChaRXX
        End If
    End Sub
    ''' <summary>
    ''' Left button only. The current position is stored for PCX1_MouseUp to restore, and the grab
    ''' offset for PCX1_MouseMove. The 3D border and hand cursor mark the drag, and MouseUp puts
    ''' them back.
    ''' </summary>
    Private Sub PCX1_MouseDown(sender As Object, e As MouseEventArgs) Handles PCX1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            RPreChaXX = CShort(PCX1.Left)       ' 移動前を保存 (戻すとき用)
            RPreChaYY = CShort(PCX1.Top)
            ChaMsPt1 = e.Location                   'カーソル位置をキャラクター内で考慮
            PCX1.BorderStyle = BorderStyle.Fixed3D
            Me.Cursor = Cursors.Hand
        End If
    End Sub

    '------------------------------------------------------------------
    '               吹き出しドラッグ移動
    '------------------------------------------------------------------
    Private Sub LBH1_Click(sender As Object, e As EventArgs) Handles LBH1.Click

    End Sub

    '
    Private Sub TM1_Tick(sender As Object, e As EventArgs) Handles TM1.Tick
        ' SousinAdmit is called once per TM1 tick. A result of 0 ends the wait and shows LB10 as
        ' idle, while -999 stops the timer and closes the form. Any other value leaves TM1
        ' running, so the check repeats on the next tick.
        Dim wks As Short = SousinAdmit("送信できるかどうかチェック")
        If wks = 0 Then
            TM1.Enabled = False '通信まち　オフ

            LB10.BackColor = Color.LightBlue
            LB10.Text = "通信 IDLE"
        End If
        If wks = -999 Then
            TM1.Enabled = False '通信まち　オフ
            Me.Close()          '終了
        End If
    End Sub

    '
    Private Sub LB10_Click(sender As Object, e As EventArgs) Handles LB10.Click

    End Sub

    '------------------------------------------------------------------
    '                  送信文字 Font　設定変更
    '------------------------------------------------------------------
    Private Sub CmdTf_Click(sender As Object, e As EventArgs) Handles CmdTf.Click

        ' Any exception from the dialog or from building a font is reported by MsgBox using
        ' Err.Description, which Visual Basic fills from the caught exception.
        Try
            Using fontDlg As New FontDialog
                With fontDlg
                    .ShowColor = True                  'カラー選択コントロールを表示 
                    ' The dialog opens with the current L1 font and the LBH1 text color, so
                    ' cancelling changes nothing.
                    .Font = L1.Font
                    .Color = LBH1.ForeColor
                    .FontMustExist = True
                End With
                Dim dlgrv As DialogResult
                dlgrv = fontDlg.ShowDialog()         '表示
                '<ダイアログ：OK>
                If dlgrv = DialogResult.OK Then         'OK?
                    L1.Font = fontDlg.Font              'フォントを表示
                    L1.ForeColor = fontDlg.Color        'フォント色を表示
                    ' LBH1 gets the chosen size divided by BaseBairitu and cut down to a whole
                    ' number, while L1 and TalkFontSize keep the full size. For example, 24 pt
                    ' with BaseBairitu 2 gives LBH1 a 12 pt font, and TalkFontSize stays 24.
                    Dim kak As Short = CShort(Int(fontDlg.Font.Size / BaseBairitu))
                    LBH1.ForeColor = fontDlg.Color
                    LBH1.Font = New Font(L1.Font.FontFamily, kak, L1.Font.Style)
                    ' mitevik_client.exe  対応
                    TalkFontName = fontDlg.Font.Name
                    TalkFontSize = CShort(fontDlg.Font.Size)
                    ' The color is stored in OLE form (the Win32 COLORREF layout), and italic and
                    ' bold become the bytes 1 or 0.
                    TalkFontCol = ColorTranslator.ToOle(fontDlg.Color)
                    If fontDlg.Font.Italic = True Then TalkFontItalic = CByte(1) Else TalkFontItalic = CByte(0)      ' 斜体
                    If fontDlg.Font.Bold = True Then TalkFontBold = CByte(1) Else TalkFontBold = CByte(0)            '太字
                    ' HoniDataSet runs before CmdSousin(90), so the new font settings are stored
                    ' before the change is sent. The face-text handler below skips this step.
                    HoniDataSet()      ' honidata.ini Change Set
                    Dim wkb As Boolean = CmdSousin(90)          '文字、色、文字サイズ　などチェンジ
                End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    '------------------------------------------------------------------
    '                  顔文字　Font　設定変更
    '------------------------------------------------------------------
    Private Sub CmdKf_Click(sender As Object, e As EventArgs) Handles CmdKf.Click

        ' Same steps as CmdTf_Click, applied to L2, LBH2 and the Kao fields and ending with
        ' CmdSousin(140). It does not call HoniDataSet.
        Try
            Using fontDlg As New FontDialog
                With fontDlg
                    .ShowColor = True                  'カラー選択コントロールを表示 
                    .Font = L2.Font
                    .Color = LBH2.ForeColor
                    .FontMustExist = True
                End With
                Dim dlgrv As DialogResult
                dlgrv = fontDlg.ShowDialog()         '表示
                '<ダイアログ：OK>
                If dlgrv = DialogResult.OK Then         'OK?
                    L2.Font = fontDlg.Font              'フォントを表示
                    L2.ForeColor = fontDlg.Color        'フォント色を表示
                    ' For example, 30 pt with BaseBairitu 3 shows LBH2 at 10 pt, and KaoFontSize
                    ' stays 30.
                    Dim kak As Short = CShort(Int(fontDlg.Font.Size / BaseBairitu))
                    LBH2.ForeColor = fontDlg.Color
                    LBH2.Font = New Font(L2.Font.FontFamily, kak, L2.Font.Style)
                    ' mitevik_client.exe  対応
                    KaoFontName = fontDlg.Font.Name
                    KaoFontSize = CShort(fontDlg.Font.Size)
                    KaoFontCol = ColorTranslator.ToOle(fontDlg.Color)
                    If fontDlg.Font.Italic = True Then KaoFontItalic = CByte(1) Else KaoFontItalic = CByte(0)      ' 斜体
                    If fontDlg.Font.Bold = True Then KaoFontBold = CByte(1) Else KaoFontBold = CByte(0)            '太字
                    Dim wkb As Boolean = CmdSousin(140)          '文字、色、文字サイズ　などチェンジ
                End If
            End Using
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    '------------------------------------------------------------------------------
    '                     テキストボックスに入力
    '------------------------------------------------------------------------------
    Private Sub NiniTxt_KeyDown(sender As Object, e As KeyEventArgs) Handles NiniTxt.KeyDown
        ' waHaiDICif.exe  対応
        If e.KeyCode = Keys.Enter Then    '13の時はリターンキーのみ
            ' Only the Enter key acts, and empty text is ignored. Otherwise the text goes into
            ' TalkT and stmsg before CmdSousin(120).
            If String.IsNullOrEmpty(NiniTxt.Text) = True Then
            Else
                TalkT = NiniTxt.Text
                stmsg = "入力 : " & NiniTxt.Text
                Dim wkb As Boolean = CmdSousin(120)
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------
    '                       キャラ大きさ　変更
    '------------------------------------------------------------------------------
    Private Sub PCX1_MouseWheel(sender As Object, e As MouseEventArgs) Handles PCX1.MouseWheel
        ' Any wheel turn moves ChaZoom by 5 in its direction, and ChaZoom is held between 20 and
        ' 300. Then PCX1 is resized as a square from BChaWW.
        Dim msw As Short = 0
        If e.Delta < 0 Then
            msw = -5
        End If
        If e.Delta > 0 Then
            msw = 5
        End If
        ChaZoom += msw
        If ChaZoom > 300 Then ChaZoom = 300
        If ChaZoom < 20 Then ChaZoom = 20

        ' wkw keeps the width before the resize so that the position can be shifted by the change
        ' in size.
        Dim wkw As Short = PCX1.Width
        LBN1.Text = "キャラ " & ChaZoom & "%"
        ' Example: BChaWW = 200 at ChaZoom 105 gives Int(210 + 0.5) = 210, which is passed through
        ' ZahyouCh to set the new width.
        Dim wks As Short = ZahyouCh(Int(BChaWW * (ChaZoom / 100) + 0.5))
        Dim wkw2 As Short = wks
        PCX1.Width = wks
        PCX1.Height = PCX1.Width

        ' Left moves by half the growth and Top by all of it, so the picture grows around its
        ' horizontal center with its bottom edge fixed. Growing from 200 to 210 moves Left by 5
        ' and Top by 10. The halving is Double division; assigning an odd half to the Integer
        ' property rounds half to even, so 2.5 becomes 2.
        PCX1.Left -= ((wks - wkw) / 2)
        PCX1.Top -= (wkw2 - wkw)
        ChaXX = XXchgBack(PCX1.Left)
        ChaYY = YYchgBack(PCX1.Top)
        ' ChaWW and ChaHH hold the size computed before ZahyouCh, while PCX1.Width holds the value
        ' after it.
        ChaWW = CShort(Int(BChaWW * (ChaZoom / 100) + 0.5))
        ChaHH = ChaWW
        Dim wkb As Boolean = CmdSousin(20)

    End Sub
    '------------------------------------------------------------------------------
    '                       ホイール　ポインタの下へ
    '------------------------------------------------------------------------------
    Private Sub main_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        ' Mono gives the wheel to the form and its focused control, never to the picture or label
        ' under the pointer as Windows does, so the form hands it on to that one here.
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        ' GetChildAtPoint checks only the form's direct children and skips hidden ones. A picture
        ' or label nested inside a container is not matched, and the wheel is not passed on.
        Dim c As Control = GetChildAtPoint(PointToClient(MousePosition), GetChildAtPointSkip.Invisible)
        If c Is PCX1 Then PCX1_MouseWheel(c, e)
        If c Is PCX2 Then PCX2_MouseWheel(c, e)
        If c Is LBH1 Then LBH1_MouseWheel(c, e)
        If c Is LBH2 Then LBH2_MouseWheel(c, e)
    End Sub
    '------------------------------------------------------------------------------
    '                       吹き出し文字　大きさ　変更
    '------------------------------------------------------------------------------
    Private Sub LBH1_MouseWheel(sender As Object, e As MouseEventArgs) Handles LBH1.MouseWheel
        ' Same wheel pattern as PCX1, but in steps of 4 on TalkFontSize, kept between 10 and 300.
        ' For example, 12 turned down gives 8, which is raised to 10.
        Dim msw As Short = 0
        Dim wks As Short
        If e.Delta < 0 Then
            msw = -4
        End If
        If e.Delta > 0 Then
            msw = 4
        End If
        TalkFontSize += msw
        If TalkFontSize > 300 Then TalkFontSize = 300
        If TalkFontSize < 10 Then TalkFontSize = 10

        LBN3.Text = "トーク  " & TalkFontSize & "PT"
        If BaseBairitu > 0 Then
            ' The font on LBH1 is TalkFontSize divided by BaseBairitu, as in CmdTf_Click. This
            ' handler does not change L1.
            wks = CShort(Int(TalkFontSize / BaseBairitu))

        End If
        LBH1.Font = New Font(LBH1.Font.FontFamily, wks, LBH1.Font.Style)
        Dim wkb As Boolean = CmdSousin(90)

    End Sub
    '------------------------------------------------------------------------------
    '                       顔文字　大きさ　変更
    '------------------------------------------------------------------------------
    Private Sub LBH2_MouseWheel(sender As Object, e As MouseEventArgs) Handles LBH2.MouseWheel
        ' Mirrors LBH1_MouseWheel for KaoFontSize, using label LBN4 and code 140.
        Dim msw As Short = 0
        Dim wks As Short
        If e.Delta < 0 Then
            msw = -4
        End If
        If e.Delta > 0 Then
            msw = 4
        End If
        KaoFontSize += msw
        If KaoFontSize > 300 Then KaoFontSize = 300
        If KaoFontSize < 10 Then KaoFontSize = 10

        LBN4.Text = "顔文字  " & KaoFontSize & "PT"
        If BaseBairitu > 0 Then
            wks = CShort(Int(KaoFontSize / BaseBairitu))
        End If
        LBH2.Font = New Font(LBH2.Font.FontFamily, wks, LBH2.Font.Style)
        ' Unlike the talk handler, L2 is rebuilt too, at the full unscaled KaoFontSize.
        L2.Font = New Font(LBH2.Font.FontFamily, KaoFontSize, LBH2.Font.Style)
        Dim wkb As Boolean = CmdSousin(140)

    End Sub

    Private Sub LBH2_Move(sender As Object, e As EventArgs) Handles LBH2.Move

    End Sub

    '------------------------------------------------------------------------------
    '                       なにこれ
    '------------------------------------------------------------------------------
    Private Sub LBH1_MouseEnter(sender As Object, e As EventArgs) Handles LBH1.MouseEnter

    End Sub

    Private Sub TXT0_TextChanged(sender As Object, e As EventArgs)

    End Sub

    '-----------------------------------------------------------------------------
    '                 漫符　設定変更　ボタン　クリック
    '-----------------------------------------------------------------------------
    Private Sub CmdManSet_Click(sender As Object, e As EventArgs) Handles CmdManSet.Click
        ' DlgSyoriFL is set to 1 before the modal dialog opens. CmdSousin(70) is sent only if the
        ' flag reads 0 after ShowDialog returns, so a dialog that never resets it counts as not
        ' applied. The talk and face handlers below use the same pattern with codes 110 and 160.
        DlgSyoriFL = 1
        dlgman.ShowDialog()

        If DlgSyoriFL = 0 Then
            Dim wkb As Boolean = CmdSousin(70)
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '                 吹き出し　設定変更　ボタン　クリック
    '-----------------------------------------------------------------------------
    Private Sub CmdTalkSet_Click(sender As Object, e As EventArgs) Handles CmdTalkSet.Click

        DlgSyoriFL = 1
        dlgtalk.ShowDialog()

        If DlgSyoriFL = 0 Then
            Dim wkb As Boolean = CmdSousin(110)
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '                 顔文字　設定変更　ボタン　クリック
    '-----------------------------------------------------------------------------
    Private Sub CmdKaoSet_Click(sender As Object, e As EventArgs) Handles CmdKaoSet.Click

        DlgSyoriFL = 1
        dlgkao.ShowDialog()

        If DlgSyoriFL = 0 Then
            Dim wkb As Boolean = CmdSousin(160)
        End If
    End Sub

    '-----------------------------------------------------------------------------
    '                 テキストボックス　値　読み込み
    '-----------------------------------------------------------------------------
    Private Sub CmdVA_Click(sender As Object, e As EventArgs) Handles CmdVA.Click
        ' Same check as the Enter key in NiniTxt, but it sends 122 and leaves stmsg unchanged.
        If String.IsNullOrEmpty(NiniTxt.Text) = True Then
        Else
            TalkT = NiniTxt.Text
            Dim wkb As Boolean = CmdSousin(122)
        End If
    End Sub


    '-----------------------------------------------------------------------------
    '                 テキストボックス　入力後　本体にセットする
    '-----------------------------------------------------------------------------
    Private Sub CmdVB_Click(sender As Object, e As EventArgs) Handles CmdVB.Click

        Dim wkb As Boolean

        ' Unlike the other text handlers, empty text is allowed here and gives an empty TalkT.
        If String.IsNullOrEmpty(NiniTxt.Text) = True Then
            TalkT = ""
        Else
            TalkT = NiniTxt.Text
        End If
        ' NiniVoice is cleared first, so the voice commands run only if voice_lv sets it to True
        ' while open.
        NiniVoice = False
        voice_lv.ShowDialog()

        '音声再生を行うが、タイマーが働いていると固まることがあるので一旦停止させる
        If NiniVoice = True Then
            TM1.Enabled = False
            wkb = CmdSousinVoice(124, TalkT)
            ' TM1 is turned back on whether or not it was running before, so SousinAdmit polling
            ' resumes after the voice send.
            TM1.Enabled = True
            System.Windows.Forms.Application.DoEvents() '他のイベントを処理する
            wkb = CmdSousin(124)
            System.Windows.Forms.Application.DoEvents() '他のイベントを処理する
        End If

    End Sub

    '-----------------------------------------------------------------------------
    '                 操られ側　データ　更新
    '-----------------------------------------------------------------------------
    Private Sub BT02_Click(sender As Object, e As EventArgs) Handles BT02.Click

        Dim wks As Short
        ' MsgBox returns a MsgBoxResult, stored here as a Short and compared with vbYes. Command
        ' 800 is sent only after a Yes.
        wks = MsgBox("操られ側のデータを更新します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "確認")
        If wks = vbYes Then
            Dim wkb1 As Boolean = CmdSousin(800)
        End If
    End Sub


    '------------------------------------------------------------------------
    '                        吹き出しの表示時間
    '------------------------------------------------------------------------
    Private Sub TM2_Tick(sender As Object, e As EventArgs) Handles TM2.Tick
        ' Counts TM2 ticks after LBH1 is shown. When the count reaches TalkTM, the label goes back
        ' to its placeholder text and the timer stops. The count is reset so the next display
        ' starts from zero; with TalkTM = 5, the fifth tick restores the label.
        TalkTMCnt += CByte(1)
        If TalkTMCnt >= TalkTM Then
            LBH1.Text = "トーク"
            TM2.Enabled = False
            TalkTMCnt = 0
        End If
    End Sub

    '------------------------------------------------------------------------
    '                        顔文字の表示時間
    '------------------------------------------------------------------------
    Private Sub TM3_Tick(sender As Object, e As EventArgs) Handles TM3.Tick
        ' Same tick counter as TM2_Tick, using KaoTM and resetting LBH2.
        KaoTMCnt += CByte(1)
        If KaoTMCnt >= KaoTM Then
            LBH2.Text = "顔文字"
            TM3.Enabled = False
            KaoTMCnt = 0
        End If
    End Sub

    '------------------------------------------------------------------------
    '                        操られ側後方データ　再読み込み
    '------------------------------------------------------------------------
    Private Sub BT03_Click(sender As Object, e As EventArgs) Handles BT03.Click
        Dim wks As Short
        wks = MsgBox("操られ側の設定を再読み込みします。" & vbCrLf & "よろしいですか？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "確認")
        If wks = vbYes Then
            ' ReloadFlg is set before Close, so it is already set while main_Closing saves the
            ' settings and main_Closed disposes the form.
            ReloadFlg = True
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub DmUP1_SelectedItemChanged(sender As Object, e As EventArgs) Handles DmUP1.SelectedItemChanged
        ' The up-down text is converted with CByte, so it must be a whole number from 0 to 255,
        ' and is then sent with code 820.
        ReadTime = CByte(DmUP1.Text)
        Dim wkb As Boolean = CmdSousin(820)
    End Sub

    Private Sub PXC0_Click(sender As Object, e As EventArgs) Handles PXC0.Click

    End Sub

    '------------------------------------------------------------------------
    '                    漫符　表示タイマー　終わり
    '------------------------------------------------------------------------
    Private Sub TM4_Tick(sender As Object, e As EventArgs) Handles TM4.Tick
        ' After ManTM ticks, PCX2 goes back to manpu.png from the application folder, and TM4
        ' stops with its count reset for next time.
        ManTMCnt += CByte(1)
        If ManTMCnt >= ManTM Then
            PCX2.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "manpu.png"))
            TM4.Enabled = False
            ManTMCnt = 0
        End If
    End Sub

    '------------------------------------------------------------------------
    '                        キャラ　クリック
    '------------------------------------------------------------------------
    Private Sub PCX1_Click(sender As Object, e As EventArgs) Handles PCX1.Click
    End Sub

    Private Sub PCX1_MouseLeave(sender As Object, e As EventArgs) Handles PCX1.MouseLeave

    End Sub

    '------------------------------------------------------------------------
    '                       アイテムLOCK  切り替え　ボタン
    '------------------------------------------------------------------------
    Private Sub TGLB1_Click(sender As Object, e As EventArgs) Handles TGLB1.Click
        ' Toggles ItemLock, which PCX1_MouseUp reads to decide whether LBH1, LBH2 and PCX2 move
        ' along with the character. The button text shows the new state.
        If ItemLock = True Then
            ItemLock = False
            TGLB1.Text = "アイテムFREE"
        Else
            ItemLock = True
            TGLB1.Text = "アイテムLOCK"
        End If
    End Sub

    '----------------------------------------------------------------------------
    '                        漫符　クリック
    '----------------------------------------------------------------------------
    Private Sub PCX2_Click(sender As Object, e As EventArgs) Handles PCX2.Click

    End Sub

    Private Sub PCX2_MouseWheel(sender As Object, e As MouseEventArgs) Handles PCX2.MouseWheel
        ' Same wheel pattern as the character, in steps of 4 on ManZoom, kept between 10 and 300.
        ' No position correction follows, so PCX2 grows from its top-left corner.
        Dim msw As Short = 0
        If e.Delta < 0 Then
            msw = -4
        End If
        If e.Delta > 0 Then
            msw = 4
        End If
        ManZoom += msw
        If ManZoom > 300 Then ManZoom = 300
        If ManZoom < 10 Then ManZoom = 10

        LBN2.Text = "漫符  " & ManZoom & "%"
        PCX2.Width = ZahyouCh(Int(BManWW * (ManZoom / 100) + 0.5))
        PCX2.Height = PCX2.Width

        ' As with ChaWW, ManWW keeps the size from before ZahyouCh.
        ManWW = CShort(Int(BManWW * (ManZoom / 100) + 0.5))
        ManHH = ManWW
        Dim wkb As Boolean = CmdSousin(50)  '縮小拡大

    End Sub

    ''' <summary>
    ''' Stores only the grab offset. PCX2 saves no previous position, because its drop is never
    ''' checked against limits.
    ''' </summary>
    Private Sub PCX2_MouseDown(sender As Object, e As MouseEventArgs) Handles PCX2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ManMsPt1 = e.Location                   'カーソル位置をキャラクター内で考慮
            Me.Cursor = Cursors.Hand
            PCX2.BorderStyle = BorderStyle.Fixed3D
        End If
    End Sub

    Private Sub PCX2_MouseMove(sender As Object, e As MouseEventArgs) Handles PCX2.MouseMove
        Dim mspt As Point

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Same offset calculation as PCX1_MouseMove, using ManMsPt1.
            mspt = New Point(e.X - ManMsPt1.X + sender.location.x, e.Y - ManMsPt1.Y + sender.location.y)
            sender.location = mspt         '適当
        End If
    End Sub

    ''' <summary>
    ''' Every drop is accepted. The position is turned back through XXchgBack and YYchgBack, shown
    ''' in LBM1 next to the character position, and sent with code 40.
    ''' </summary>
    Private Sub PCX2_MouseUp(sender As Object, e As MouseEventArgs) Handles PCX2.MouseUp
        PCX2.BorderStyle = BorderStyle.FixedSingle
        Me.Cursor = Cursors.Default
        ManXX = XXchgBack(PCX2.Left)
        ManYY = YYchgBack(PCX2.Top)
        stmsg = "漫符(移動) " & ManXX & "." & ManYY

        LBM1.Text = "x:" & ChaXX & ".y:" & ChaYY & "   x:" & ManXX & ".Y:" & ManYY

        Dim wkb As Boolean = CmdSousin(40)

    End Sub

    Private Sub LBH2_Click(sender As Object, e As EventArgs) Handles LBH2.Click

    End Sub

    '
    '------------------------------------------------------------
    '               ドラッグ　キャラクタ　として機能
    '------------------------------------------------------------
    Private Sub CmdDR_Click(sender As Object, e As EventArgs) Handles CmdDR.Click

    End Sub

    Private Sub PCX1_Resize(sender As Object, e As EventArgs) Handles PCX1.Resize


    End Sub

    '
    Private Sub PCX1_QueryAccessibilityHelp(sender As Object, e As QueryAccessibilityHelpEventArgs) Handles PCX1.QueryAccessibilityHelp

    End Sub

    '------------------------------------------------------------
    '                     音の設定１
    '------------------------------------------------------------
    Private Sub OP1_CheckedChanged(sender As Object, e As EventArgs) Handles OP1.CheckedChanged
        ' OP1 to OP3 each copy one of three volume presets into SndVol and show it in LH1. The
        ' Checked test means only the newly selected button acts, since CheckedChanged also fires
        ' on the one being cleared.
        If OP1.Checked = True Then
            SndVol = SndVol1
            LH1.Text = SndVol
        End If
    End Sub
    Private Sub OP2_CheckedChanged(sender As Object, e As EventArgs) Handles OP2.CheckedChanged
        If OP2.Checked = True Then
            SndVol = SndVol2
            LH1.Text = SndVol
        End If
    End Sub
    Private Sub OP3_CheckedChanged(sender As Object, e As EventArgs) Handles OP3.CheckedChanged
        If OP3.Checked = True Then
            SndVol = SndVol3
            LH1.Text = SndVol
        End If
    End Sub


    '------------------------------------------------------------
    '                     音の設定２
    '------------------------------------------------------------
    Private Sub OP4_CheckedChanged(sender As Object, e As EventArgs) Handles OP4.CheckedChanged
        ' OP4 to OP6 pick one of three presets for PcSndVol, but without showing it.
        If OP4.Checked = True Then
            PcSndVol = PcSndVol1
        End If
    End Sub

    Private Sub OP5_CheckedChanged(sender As Object, e As EventArgs) Handles OP5.CheckedChanged
        If OP5.Checked = True Then
            PcSndVol = PcSndVol2
        End If
    End Sub

    Private Sub OP6_CheckedChanged(sender As Object, e As EventArgs) Handles OP6.CheckedChanged
        If OP6.Checked = True Then
            PcSndVol = PcSndVol3
        End If
    End Sub
    '
    Private Sub OP7_CheckedChanged(sender As Object, e As EventArgs) Handles OP7.CheckedChanged
        ' OP7 to OP9 pick the PcSndSpeed preset and show it in LH1.
        If OP7.Checked = True Then
            PcSndSpeed = PCSndSpeed1
            LH1.Text = PcSndSpeed
        End If
    End Sub

    Private Sub OP8_CheckedChanged(sender As Object, e As EventArgs) Handles OP8.CheckedChanged
        If OP8.Checked = True Then
            PcSndSpeed = PCSndSpeed2
            LH1.Text = PcSndSpeed
        End If
    End Sub

    Private Sub OP9_CheckedChanged(sender As Object, e As EventArgs) Handles OP9.CheckedChanged
        If OP9.Checked = True Then
            PcSndSpeed = PCSndSpeed3
            LH1.Text = PcSndSpeed
        End If
    End Sub

    '--------------------------------------------------------
    '                      フォームクローズ
    '--------------------------------------------------------
    Private Sub main_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' The wave output is closed only when VoiceDoFlg shows voicedo was used.
        If VoiceDoFlg = True Then voicedo.VoiceWavClose()      ' wave out close
        ' Disposed once ShowDialog has ended: main_Load closes the form when the display is not ready,
        ' and a form disposed inside ShowDialog makes it throw (Mono).
        BeginInvoke(New MethodInvoker(AddressOf Dispose))
    End Sub

    Private Sub PCX1_DragEnter(sender As Object, e As DragEventArgs) Handles PCX1.DragEnter

    End Sub

    Private Sub BTX3_Click(sender As Object, e As EventArgs) Handles BTX3.Click

        ' Command 502 is sent on every click, whether the background is being turned on or off.
        stmsg = "背景画像要求"
        Dim wkb As Boolean = CmdSousin(502)


        If HaiKeiHyoFlg = False Then
            ' The half-second Thread.Sleep blocks the UI thread before connectmain.HaikeiRead
            ' runs. Invalidate then makes the form repaint.
            Thread.Sleep(500)
            connectmain.HaikeiRead()
            Me.Invalidate()
            BTX3.Text = "背景非表示"
            HaiKeiHyoFlg = True
            ' BTX4 is enabled only while the background is shown, which matches the check in
            ' BTX4_Click.
            BTX4.Enabled = True
        Else
            HaiKeiHyoFlg = False
            BTX3.Text = "背景表示"
            BTX4.Enabled = False
            Me.Invalidate()
        End If

    End Sub

    '------------------------------------------------------------------------
    '                        漫符　表示・非表示
    '------------------------------------------------------------------------
    Private Sub BTX2_Click(sender As Object, e As EventArgs) Handles BTX2.Click
        ' Each picture shown here is loaded for PCX2 alone, so the one it replaces is disposed.
        PCX2.Image.Dispose()
        If ManHyoFlg = True Then
            ' Hiding puts manpudis.png in place and sends 62. Showing loads manpu.png, which stays
            ' only when BBexist(ManNo) is false; in that case nothing is sent.
            PCX2.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "manpudis.png"))
            stmsg = "漫符非表示"
            Dim wkb As Boolean = CmdSousin(62)
            BTX2.Text = "漫符表示"
            ManHyoFlg = False
        Else
            PCX2.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "manpu.png"))
            If BBexist(ManNo) Then
                ' The manpu.png just loaded is disposed and replaced with the image that ManPuImg
                ' builds from PicBB(ManNo).
                PCX2.Image.Dispose()
                PCX2.Image = ManPuImg(PicBB(ManNo).Image)
                ' TM4 is started for every ManHyo1 value except 2. TM4_Tick later puts manpu.png
                ' back.
                If ManHyo1 <> 2 Then
                    ManTMCnt = 0
                    TM4.Enabled = True        ' 5秒にてタイマー停止
                End If

                stmsg = "漫符表示"
                Dim wkb As Boolean = CmdSousin(60)
            End If

            BTX2.Text = "漫符非表示"
            ' ManHyoFlg flips even when nothing was sent, so the next click hides the mark.
            ManHyoFlg = True
        End If

    End Sub

    '------------------------------------------------------------------------
    '                        キャラ　表示・非表示
    '              PCX1.Image「表示」と、改名し背景に吸収させたい
    '------------------------------------------------------------------------
    Private Sub BTX1_Click(sender As Object, e As EventArgs) Handles BTX1.Click
        If ChaHyoFlg = True Then      ' 表示中 なら
            ' In this branch CmdSousin(32) runs before stmsg is updated, while the show branch
            ' sets stmsg first.
            PCX1.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "chadis.png"))
            Dim wkb As Boolean = CmdSousin(32)
            stmsg = "キャラ非表示"    ' S
            BTX1.Text = "キャラ表示"
            ChaHyoFlg = False
        Else
            ' The character image is taken from PicAA(ChaNo) and not loaded from a file.
            PCX1.Image = PicAA(ChaNo).Image
            stmsg = "キャラ表示"
            Dim wkb As Boolean = CmdSousin(30)
            BTX1.Text = "キャラ非表示"
            ChaHyoFlg = True
        End If

    End Sub

    Private Sub LC0_Click(sender As Object, e As EventArgs) Handles LC0.Click

    End Sub

    '------------------------------------------------------------
    '        吹き出し表示形式
    '------------------------------------------------------------
    Private Sub OX1_CheckedChanged(sender As Object, e As EventArgs) Handles OX1.CheckedChanged
        ' OX1 to OX3 set TalkHyo2 to 0, 1 or 2 and send 92. The Checked test filters out the event
        ' for the button being cleared, so each choice sends only once.
        If OX1.Checked = True Then
            TalkHyo2 = 0
            Dim wkb As Boolean = CmdSousin(92)

        End If
    End Sub

    Private Sub OX2_CheckedChanged(sender As Object, e As EventArgs) Handles OX2.CheckedChanged
        If OX2.Checked = True Then
            TalkHyo2 = 1
            Dim wkb As Boolean = CmdSousin(92)
        End If
    End Sub

    Private Sub OX3_CheckedChanged(sender As Object, e As EventArgs) Handles OX3.CheckedChanged
        If OX3.Checked = True Then
            TalkHyo2 = 2
            Dim wkb As Boolean = CmdSousin(92)
        End If
    End Sub

    Private Sub OX4_CheckedChanged(sender As Object, e As EventArgs) Handles OX4.CheckedChanged
        If OX4.Checked = True Then
            ' OX4 to OX6 work the same way for KaoHyo1 with code 142.
            KaoHyo1 = 0
            Dim wkb As Boolean = CmdSousin(142)
        End If
    End Sub

    Private Sub OX5_CheckedChanged(sender As Object, e As EventArgs) Handles OX5.CheckedChanged
        If OX5.Checked = True Then
            KaoHyo1 = 1
            Dim wkb As Boolean = CmdSousin(142)
        End If
    End Sub

    Private Sub OX6_CheckedChanged(sender As Object, e As EventArgs) Handles OX6.CheckedChanged
        If OX6.Checked = True Then
            KaoHyo1 = 2
            Dim wkb As Boolean = CmdSousin(142)
        End If
    End Sub

    Private Sub main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub OX7_CheckedChanged(sender As Object, e As EventArgs) Handles OX7.CheckedChanged
        If OX7.Checked = True Then
            ' OX7 to OX9 set ManHyo1 with code 72. A value of 2 keeps BTX2_Click from starting
            ' TM4.
            ManHyo1 = 0
            Dim wkb As Boolean = CmdSousin(72)
        End If
    End Sub

    Private Sub OX8_CheckedChanged(sender As Object, e As EventArgs) Handles OX8.CheckedChanged
        If OX8.Checked = True Then
            ManHyo1 = 1
            Dim wkb As Boolean = CmdSousin(72)
        End If
    End Sub

    Private Sub OX9_CheckedChanged(sender As Object, e As EventArgs) Handles OX9.CheckedChanged
        If OX9.Checked = True Then
            ManHyo1 = 2
            Dim wkb As Boolean = CmdSousin(72)
        End If
    End Sub

    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles GroupBox5.Enter

    End Sub

    '---------------------------------------------------------------------
    '                       ウィンドウを閉じる
    '---------------------------------------------------------------------
    Private Sub main_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' honidata.ini  に dataset 保存
        DataSetNew = False        ' New か old か
        ' DataSetNew is cleared before HoniDataSet, which reads it, so closing saves into the
        ' existing data set.
        HoniDataSet()
    End Sub

    Private Sub NiniTxt_TextChanged(sender As Object, e As EventArgs) Handles NiniTxt.TextChanged

    End Sub

    '---------------------------------------------------------------------
    '                       操られ側終了
    '---------------------------------------------------------------------
    Private Sub BT04_Click(sender As Object, e As EventArgs) Handles BT04.Click

        Dim wks As Short
        ' Sends 895 only after a Yes.
        wks = MsgBox("操られ側を終了します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "確認")
        If wks = vbYes Then
            Dim wkb1 As Boolean = CmdSousin(895)
        End If

    End Sub

    Private Sub main_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub BTX4_Click(sender As Object, e As EventArgs) Handles BTX4.Click
        ' Works only while the background is shown. It requests the picture again with 502, waits
        ' half a second on the UI thread, reloads and repaints, as in BTX3_Click.
        If HaiKeiHyoFlg = True Then
            stmsg = "背景画像要求"
            Dim wkb As Boolean = CmdSousin(502)

            Thread.Sleep(500)
            connectmain.HaikeiRead()
            Me.Invalidate()
        End If
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if components.Dispose throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
