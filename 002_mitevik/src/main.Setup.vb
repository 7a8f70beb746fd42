' Operator window that drives a remote puppet display: it loads local settings, reads the puppet's
' current layout and fonts from one SQL row, then mirrors that layout in preview controls. The
' picture and label grids are built at load time by looking up controls by name, and their clicks
' set a selection (character, effect mark, talk line, face text, colour) and pass a numeric
' command code to CmdSousin. The module-level layout values are shared state: ServerDataRead fills
' them, GamenInit derives BaseBairitu from MainHeight, GamenSet scales fonts by BaseBairitu, and
' ItemHyo places the previews, so main_Load must call them in that order.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Net.Sockets
Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set at load for each slot whose image file existed; the click handlers check them so clicks
    ''' on empty slots do nothing.
    ''' </summary>
    ReadOnly AAexist(15) As Boolean, BBexist(15) As Boolean

    ''' <summary>
    ''' The arrays are filled in main_Load from the form's controls by name; a missing control
    ''' leaves Nothing and AddHandler then fails.
    ''' </summary>
    ReadOnly PicAA(15) As PictureBox
    ReadOnly PicBB(15) As PictureBox
    ReadOnly Lxx(31) As Label
    ''' <summary>
    ''' Declared with 17 elements, but only indexes 0–15 are filled and wired.
    ''' </summary>
    ReadOnly Ltt(16) As Label
    ReadOnly Ltc(5) As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Right button moves by 1 dot and left by 15, then command code 10 is sent; the three handlers
    ''' below follow the same pattern.
    ''' </summary>
    Private Sub CmdUU_MouseDown(sender As Object, e As MouseEventArgs) Handles CmdUU.MouseDown
        Dim rt As Boolean

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Unlike the other direction handlers, this message has no coordinates and is set
            ' before the move.
            stmsg = "↑ 1 DOT"

            ObjIdoAll(0, -1)

            rt = CmdSousin(10)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            stmsg = "↑ 15 DOT"
            ObjIdoAll(0, -15)
            rt = CmdSousin(10)
        End If

    End Sub


    Private Sub CmdLL_MouseDown(sender As Object, e As MouseEventArgs) Handles CmdLL.MouseDown
        Dim rt As Boolean

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(-1, 0)

            ' Built after ObjIdoAll, so it shows ChaXX/ChaYY as they stand after the move.
            stmsg = "← 1 DOT " & ChaXX & "." & ChaYY
            rt = CmdSousin(10)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(-15, 0)
            stmsg = "← 15 DOT " & ChaXX & "." & ChaYY
            rt = CmdSousin(10)
        End If

    End Sub

    Private Sub CmdRR_MouseDown(sender As Object, e As MouseEventArgs) Handles CmdRR.MouseDown
        Dim rt As Boolean

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(1, 0)

            stmsg = "→ 1 DOT " & ChaXX & "." & ChaYY
            rt = CmdSousin(10)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(15, 0)
            stmsg = "→ 15 DOT " & ChaXX & "." & ChaYY
            rt = CmdSousin(10)
        End If

    End Sub

    Private Sub CmdDD_MouseDown(sender As Object, e As MouseEventArgs) Handles CmdDD.MouseDown
        Dim rt As Boolean

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(0, 1)

            stmsg = "↓ 1 DOT " & ChaXX & "." & ChaYY
            rt = CmdSousin(10)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(0, 15)
            stmsg = "↓ 15 DOT " & ChaXX & "." & ChaYY
            rt = CmdSousin(10)
        End If

    End Sub

    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim F1 As Long
        Dim RC As Short

        ' Local settings and connection data are read first, because ServerDataRead needs the
        ' connection string and user code.
        StartFlg = False

        ItemLock = False
        Call KanriRead()
        Call HoniDataRead()
        Call ConnectSet()

        Dim i As Integer
        Dim msg As String

        ' Controls are found by name (PIC0…PIC15, PXC0…, LT0…, LX0…31, LC0…5); Me.Controls only
        ' searches the form's direct children.
        For i = 0 To 15
            msg = "PIC" & i
            PicAA(i) = Me.Controls(msg)
            msg = "PXC" & i
            PicBB(i) = Me.Controls(msg)
            msg = "LT" & i
            Ltt(i) = Me.Controls(msg)
        Next

        For i = 0 To 31
            msg = "LX" & i
            Lxx(i) = Me.Controls(msg)

        Next

        For i = 0 To 5
            msg = "LC" & i
            Ltc(i) = Me.Controls(msg)
        Next


        ' A slot gets an image only if its file exists; the flag records this for PicAA_MouseClick
        ' and PicBB_MouseClick.
        For i = 0 To 15
            If System.IO.File.Exists(PFNM(i)) = True Then
                PicAA(i).Image = Image.FromFile(PFNM(i))
                AAexist(i) = True
            Else
                AAexist(i) = False
            End If
        Next
        '
        For i = 0 To 15
            If System.IO.File.Exists(MFNM(i)) = True Then
                PicBB(i).Image = Image.FromFile(MFNM(i))
                BBexist(i) = True
            Else
                BBexist(i) = False
            End If
        Next

        ''クリックイベント
        For i = 0 To 15
            AddHandler PicAA(i).MouseClick, AddressOf PicAA_MouseClick
            AddHandler PicBB(i).MouseClick, AddressOf PicBB_MouseClick
            AddHandler Ltt(i).MouseClick, AddressOf Ltt_MouseClick
        Next

        For i = 0 To 31
            AddHandler Lxx(i).MouseClick, AddressOf Lxx_MouseClick
        Next

        For i = 0 To 5
            AddHandler Ltc(i).MouseClick, AddressOf Ltc_MouseClick
        Next

        For i = 0 To 15
            Ltt(i).Text = TalkTxt(i)
        Next
        For i = 0 To 31
            Lxx(i).Text = KaoTxt(i)
        Next

        ' The return value is the remote program's cmdno. 999 means not started, so the form
        ' closes. 0 means still waiting and lets the user continue. 777 continues silently. Any
        ' other value means it is already running or did not end normally, and the user is asked
        ' whether to continue. A missing row also returns 0.
        RC = ServerDataRead()

        Select Case RC
            Case 999
                F1 = MsgBox("ほにまる(操られ)が起動していません。" & vbCrLf & "ほにまる(操られ)を起動してから操作を開始してください", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "状態")
                Me.Close()
                Exit Sub
            Case 0
                F1 = MsgBox("ほにまる(操られ)が待機中のままです。" & vbCrLf & "無視しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "状態")
                If F1 <> MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If

            Case 777

            Case Else
                F1 = MsgBox("ほにまる(操られ)がすでに起動中または正常終了していません。" & vbCrLf & "ほにまる(操られ)を再起動してから操作してください。" & vbCrLf & "無視しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "状態")
                If F1 <> MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
        End Select

        ' MainWidth is only filled when a row is read, so 0 is treated as "no data" and the form
        ' closes.
        If MainWidth = 0 Then

            F1 = MsgBox("ほにまる(操られ)のデータが取得できません。" & vbCrLf & "終了します。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "操作不能")
            Me.Close()


        Else

            ' GamenInit must come before GamenSet, which divides font sizes by the BaseBairitu it
            ' sets.
            GamenInit()


            ' Resets both zoom values to 100%, replacing the chazoom and manzoom values just read
            ' from the server.
            ChaZoom = 100
            ManZoom = 100

            LBN1.Text = "キャラ " & ChaZoom & "%"
            LBN2.Text = "漫符   " & ManZoom & "%"
            LBN3.Text = "トーク " & TalkFontSize & "PT"
            LBN4.Text = "顔文字 " & KaoFontSize & "PT"
            GamenSet()
            Call ItemHyo()
            '
            ManHyoFlg = True
            ChaHyoFlg = True
            ' ItemHyo runs before these flags are set and has already given PCX2 an image, which
            ' PicBB_MouseClick later disposes.
            HaiKeiHyoFlg = False

        End If

    End Sub

    Private Sub GamenInit()

        ' Preview scale relative to a 360-pixel-high base. For example, MainHeight 540 gives
        ' 540/360 = 1.5, shown as "表示倍率×1.5".
        BaseBairitu = MainHeight / 360
        LbInfo3.Text = "表示倍率×" & Format(BaseBairitu, "#.##")


        RChaXX = XXchg(ChaXX)
        RChaYY = YYchg(ChaYY)


    End Sub

    Private Sub GamenSet()
        Dim ccc As Short
        Dim xxx As Short


        '*******************************
        If KaoFontSize = 0 Or TalkFontSize = 0 Then

            Dim result As Short = MsgBox("アップロードデータと整合しません。" & vbCrLf & "アップロードしてから操作してください。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "データ不整合")

            Me.Close()
            Exit Sub

        End If

        PCX1.Image = PicAA(0).Image

        ' Scales the remote point size down to the preview. For example, TalkFontSize 24 with
        ' BaseBairitu 1.5 gives Int(16) = 16. If BaseBairitu is not positive, ccc stays 0.
        If BaseBairitu > 0 Then
            ccc = Int(TalkFontSize / BaseBairitu)
        End If
        LBH1.ForeColor = ColorTranslator.FromWin32(TalkFontCol)

        ' The four branches cover every Bold/Italic combination of 0 and 1; any other flag value
        ' leaves LBH1's font unchanged.
        If (TalkFontBold = 1 And TalkFontItalic = 1) Then
            LBH1.Font = New Font(TalkFontName, ccc, FontStyle.Bold Or FontStyle.Italic)
        End If
        If (TalkFontBold = 1 And TalkFontItalic = 0) Then
            LBH1.Font = New Font(TalkFontName, ccc, FontStyle.Bold)
        End If
        If (TalkFontBold = 0 And TalkFontItalic = 1) Then
            LBH1.Font = New Font(TalkFontName, ccc, FontStyle.Italic)
        End If
        If (TalkFontBold = 0 And TalkFontItalic = 0) Then
            LBH1.Font = New Font(TalkFontName, ccc)
        End If


        If BaseBairitu > 0 Then
            xxx = Int(KaoFontSize / BaseBairitu)
        End If
        LBH2.ForeColor = ColorTranslator.FromWin32(KaoFontCol)


        If (KaoFontBold = 1 And KaoFontItalic = 1) Then
            LBH2.Font = New Font(KaoFontName, xxx, FontStyle.Bold Or FontStyle.Italic)
        End If
        If (KaoFontBold = 1 And KaoFontItalic = 0) Then
            LBH2.Font = New Font(KaoFontName, xxx, FontStyle.Bold)
        End If
        If (KaoFontBold = 0 And KaoFontItalic = 1) Then
            LBH2.Font = New Font(KaoFontName, xxx, FontStyle.Italic)
        End If
        If (KaoFontBold = 0 And KaoFontItalic = 0) Then
            LBH2.Font = New Font(KaoFontName, xxx)
        End If


        ' L1 and L2 use the unscaled point sizes with the styles chosen above, unlike the scaled
        ' LBH1/LBH2 previews.
        L1.Font = New Font(LBH1.Font.FontFamily, TalkFontSize, LBH1.Font.Style)
        L2.Font = New Font(LBH2.Font.FontFamily, KaoFontSize, LBH2.Font.Style)


        Dim j As Byte
        ' The six swatch labels show the stored palette; BaseCol holds Win32/OLE colour integers,
        ' hence FromWin32.
        For j = 0 To 5
            Ltc(j).Text = ""
            Ltc(j).BackColor = ColorTranslator.FromWin32(BaseCol(j))
        Next

        ' Each *Use index (0–2) picks one of three preset values and checks its radio button;
        ' other values change nothing.
        Select Case SndVolUse
            Case 0
                SndVol = SndVol1
                OP1.Checked = True
            Case 1
                SndVol = SndVol2
                OP2.Checked = True
            Case 2
                SndVol = SndVol3
                OP3.Checked = True
        End Select

        Select Case PCSndVolUse
            Case 0
                PcSndVol = PCSndVol1
                OP4.Checked = True
            Case 1
                PcSndVol = PCSndVol2
                OP5.Checked = True
            Case 2
                PcSndVol = PCSndVol3
                OP6.Checked = True
        End Select

        Select Case PCSndSpeedUse
            Case 0
                PcSndSpeed = PCSndSpeed1
                OP7.Checked = True
            Case 1
                PcSndSpeed = PCSndSpeed2
                OP8.Checked = True
            Case 2
                PcSndSpeed = PCSndSpeed3
                OP9.Checked = True
        End Select

        Select Case TalkHyo2
            Case 0
                OX1.Checked = True
            Case 1
                OX2.Checked = True

            Case 2
                OX3.Checked = True

        End Select

        Select Case KaoHyo1
            Case 0
                OX4.Checked = True
            Case 1
                OX5.Checked = True
            Case 2
                OX6.Checked = True
        End Select

        Select Case ManHyo1
            Case 0
                OX7.Checked = True
            Case 1
                OX8.Checked = True
            Case 2
                OX9.Checked = True
        End Select


    End Sub

    Private Sub PicAA_MouseClick(sender As Object, e As MouseEventArgs)
        Dim idx As Integer
        Dim rt As Boolean

        ' CtrlArr.GetIndex gives the clicked control's position in the array, which is also its
        ' file slot.
        idx = CtrlArr.GetIndex(sender, PicAA)

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If (AAexist(idx) = True) Then
                ChaNo = idx
                ' The displayed number is 1-based, so slot 0 reads "キャラ(1)".
                stmsg = "キャラ(" & idx + 1 & ")"
                rt = CmdSousin(30)
                PCX1.Image = PicAA(ChaNo).Image
                Refresh()

            Else
            End If
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
        End If


    End Sub


    Private Sub PicBB_MouseClick(sender As Object, e As MouseEventArgs)
        Dim idx As Integer
        Dim rt As Boolean

        idx = CtrlArr.GetIndex(sender, PicBB)

        If e.Button = Windows.Forms.MouseButtons.Left Then


            If (BBexist(idx) = True) Then
                ManNo = idx

                stmsg = "漫符(" & idx + 1 & ")"
                ' Releases the previous bitmap before replacing it; this relies on PCX2 already
                ' having an image, which ItemHyo sets at load.
                PCX2.Image.Dispose()
                PCX2.Image = ManPuImg(PicBB(idx).Image)
                ' With ManHyo1 = 2 no timer is started; otherwise TM4 restarts with its counter at
                ' 0.
                If ManHyo1 = 2 Then
                Else
                    ManTMCnt = 0
                    TM4.Enabled = True
                End If

                rt = CmdSousin(60)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns a new bitmap sized by ZahyouCh(ManWW) × ZahyouCh(ManHH), and the caller owns it.
    ''' Nearest-neighbour interpolation keeps pixel edges sharp when the mark is scaled.
    ''' </summary>
    Private Function ManPuImg(img5 As Image) As Image
        Dim bmp As New Bitmap(ZahyouCh(ManWW), ZahyouCh(ManHH))
        Dim g As Graphics = Graphics.FromImage(bmp)
        '補間方法として最近傍補間を指定する
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor

        g.DrawImage(img5, 0, 0, ZahyouCh(ManWW), ZahyouCh(ManHH))

        g.Dispose()

        Return bmp
    End Function

    Private Sub Ltt_MouseClick(sender As Object, e As MouseEventArgs)
        Dim idx As Integer
        Dim rt As Boolean

        idx = CtrlArr.GetIndex(sender, Ltt)
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Shows the chosen talk line in the preview, restarts TM2 from 0 and sends command
            ' 100; Lxx_MouseClick does the same for face text with TM3 and command 150.
            TalkNo = idx
            stmsg = TalkTxt(idx)
            LBH1.Text = stmsg

            TalkTMCnt = 0
            TM2.Enabled = True

            rt = CmdSousin(100)

        End If

    End Sub

    Private Sub Lxx_MouseClick(sender As Object, e As MouseEventArgs)
        Dim idx As Integer
        Dim rt As Boolean

        idx = CtrlArr.GetIndex(sender, Lxx)

        If e.Button = Windows.Forms.MouseButtons.Left Then
            KaoNo = idx
            stmsg = KaoTxt(idx)
            LBH2.Text = stmsg
            KaoTMCnt = 0
            TM3.Enabled = True
            rt = CmdSousin(150)
        End If

    End Sub

    Private Sub Ltc_MouseClick(sender As Object, e As MouseEventArgs)
        Dim idx As Integer
        Dim rt As Boolean
        Dim tberr As Boolean

        idx = CtrlArr.GetIndex(sender, Ltc)

        tberr = False

        ' A left click applies the swatch's stored colour. A right click applies a colour only if
        ' one is picked in the dialog.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tberr = True
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then

            With ColorDialog1
                .AllowFullOpen = True
                .Color = PIC1.BackColor

                ' The chosen colour replaces the swatch and is stored in BaseCol as an OLE
                ' integer, which FromWin32 reads back below.
                If (.ShowDialog() = DialogResult.OK) Then

                    Ltc(idx).BackColor = .Color
                    BaseCol(idx) = ColorTranslator.ToOle(.Color)

                    tberr = True

                End If
            End With

        End If

        If tberr = True Then
            ' Swatches 0–2 set the talk text colour and send command 90; swatches 3–5 set the face
            ' text colour and send command 140.
            If Not (idx > 2) Then
                L1.ForeColor = ColorTranslator.FromWin32(BaseCol(idx))
                LBH1.ForeColor = ColorTranslator.FromWin32(BaseCol(idx))
                ' Processes pending messages so the new colour is painted before the command is
                ' sent.
                Application.DoEvents()
                TalkFontCol = BaseCol(idx)
                rt = CmdSousin(90)
            Else
                L2.ForeColor = ColorTranslator.FromWin32(BaseCol(idx))
                LBH2.ForeColor = ColorTranslator.FromWin32(BaseCol(idx))
                Application.DoEvents()
                KaoFontCol = BaseCol(idx)

                rt = CmdSousin(140)
            End If


        End If


    End Sub

    Function ServerDataRead() As Short
        Dim sql2 As String
        Dim catstr As String

        Dim userid As String
        Dim cmdno As Short
        Dim intMSG As Long

        Dim SdCnn As System.Data.SqlClient.SqlConnection
        SdCnn = New System.Data.SqlClient.SqlConnection()
        On Error GoTo ErrHnd


        ' Parameterised query on the user code; only the first returned row is used.
        sql2 = "SELECT * FROM usersg WHERE userid=@userid"
        SdCnn.ConnectionString = ConnectMojiB
        Dim SdCmd As New System.Data.SqlClient.SqlCommand(sql2, SdCnn)
        SdCmd.Parameters.AddWithValue("@userid", UserCode & "")
        Dim adapter As New System.Data.SqlClient.SqlDataAdapter(SdCmd)
        Dim data As New System.Data.DataSet()
        adapter.Fill(data)

        ' With no row, cmdno stays 0 and none of the layout values are changed.
        If data.Tables(0).Rows.Count() < 1 Then
            intMSG = MsgBox("通信ERRまたはIDの不正", MsgBoxStyle.Information, "エラー")
        Else

            cmdno = data.Tables(0).Rows(0)("cmdno")


            MainXX = data.Tables(0).Rows(0)("mainxx")
            MainYY = data.Tables(0).Rows(0)("mainyy")
            MainWidth = data.Tables(0).Rows(0)("mainww")
            MainHeight = data.Tables(0).Rows(0)("mainhh")

            ChaNo = data.Tables(0).Rows(0)("chano")

            ChaXX = data.Tables(0).Rows(0)("chaxx")
            ChaYY = data.Tables(0).Rows(0)("chayy")
            ChaWW = data.Tables(0).Rows(0)("chaww")
            ChaHH = data.Tables(0).Rows(0)("chahh")
            ChaZoom = data.Tables(0).Rows(0)("chazoom")
            '
            ManXX = data.Tables(0).Rows(0)("manxx")
            ManYY = data.Tables(0).Rows(0)("manyy")
            ManWW = data.Tables(0).Rows(0)("manww")
            ManHH = data.Tables(0).Rows(0)("manhh")
            ManZoom = data.Tables(0).Rows(0)("manzoom")
            ManTM = data.Tables(0).Rows(0)("mantm")

            '
            TalkXX = data.Tables(0).Rows(0)("talkxx")
            TalkYY = data.Tables(0).Rows(0)("talkyy")
            TalkTM = data.Tables(0).Rows(0)("talktm")

            KaoXX = data.Tables(0).Rows(0)("kaoxx")
            KaoYY = data.Tables(0).Rows(0)("kaoyy")
            KaoTM = data.Tables(0).Rows(0)("kaotm")
            '
            SvGamW = data.Tables(0).Rows(0)("gamww")
            SvGamH = data.Tables(0).Rows(0)("gamhh")
            '
            TalkFontName = data.Tables(0).Rows(0)("talkfontname").ToString
            TalkFontCol = data.Tables(0).Rows(0)("talkfontcol")
            TalkFontSize = data.Tables(0).Rows(0)("talkfontsize")
            TalkFontBold = data.Tables(0).Rows(0)("talkfontbold")
            TalkFontItalic = data.Tables(0).Rows(0)("talkfontitalic")

            KaoFontName = data.Tables(0).Rows(0)("kaofontname").ToString
            KaoFontCol = data.Tables(0).Rows(0)("kaofontcol")
            KaoFontSize = data.Tables(0).Rows(0)("kaofontsize")
            KaoFontBold = data.Tables(0).Rows(0)("kaofontbold")
            KaoFontItalic = data.Tables(0).Rows(0)("kaofontitalic")


            ' The server's read time is shown in DmUP1 as is.
            ReadTime = data.Tables(0).Rows(0)("readtime")
            DmUP1.Text = ReadTime

            Svinfo1 = "解像度    : " & SvGamW & "x" & SvGamH
            Svinfo2 = "領域   XY : " & MainXX & "." & MainYY & " / WH : " & MainWidth & "x" & MainHeight
            Svinfo3 = "キャラ XY : " & ChaXX & "." & ChaYY & " / WH : " & ChaWW & "x" & ChaHH
            Svinfo4 = "漫符　 XY : " & ManXX & "." & ManYY & " / WH : " & ManWW & "x" & ManHH
            Svinfo5 = "トーク XY : " & TalkXX & "." & TalkYY & " / Font : " & TalkFontName
            Svinfo6 = "顔文字 XY : " & KaoXX & "." & KaoYY & " / Font : " & KaoFontName

            ' The B* values keep a baseline of character and mark sizes. They are refreshed when
            ' cmdno is 777, or captured on the first read while BChaWW is still 0.
            If cmdno = 777 Then
                BChaWW = ChaWW
                BChaHH = ChaHH
                BManWW = ManWW
                BManHH = ManHH
            End If
            If BChaWW = 0 Then
                BChaWW = ChaWW
                BChaHH = ChaHH
                BManWW = ManWW
                BManHH = ManHH
            End If
        End If
        SdCnn.Close()
        ServerDataRead = cmdno
        SdCnn.Dispose()
        Exit Function
' On any error a message is shown; if this happens before the return value is set, the caller
' receives 0.
ErrHnd:
        intMSG = MsgBox("通信が途切れました。(Data Read)", MsgBoxStyle.Exclamation, "NetWork Err")
    End Function
    Private Sub ItemHyo()
        '座標の指定
        Dim XX, YY As Short
        Dim XX2, YY2 As Short

        ' The server coordinates and sizes pass through XXchg/YYchg/ZahyouCh before being applied
        ' to the preview controls.
        XX = XXchg(ChaXX)
        YY = YYchg(ChaYY)
        PCX1.Left = XX
        PCX1.Top = YY
        Dim WW, HH As Short
        WW = ZahyouCh(ChaWW)
        HH = ZahyouCh(ChaHH)
        PCX1.Width = WW
        PCX1.Height = HH


        XX = XXchg(ManXX)
        YY = YYchg(ManYY)
        PCX2.Left = XX
        PCX2.Top = YY
        WW = ZahyouCh(ManWW)
        HH = ZahyouCh(ManHH)
        PCX2.Width = WW
        PCX2.Height = HH

        ' Loads manpu.png from the program folder as PCX2's initial image, which the first
        ' effect-mark click disposes.
        PCX2.Image = Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "manpu.png"))


        XX = XXchg(TalkXX)
        YY = YYchg(TalkYY)
        LBH1.Left = XX
        LBH1.Top = YY


        XX2 = XXchg(KaoXX)
        YY2 = YYchg(KaoYY)
        LBH2.Left = XX2
        LBH2.Top = YY2


    End Sub
End Class
