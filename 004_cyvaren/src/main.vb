Imports System.Data.SqlClient
Imports System.Drawing.Color

''' <summary>
''' Display screen: a borderless stage over the whole screen that shows the character and opens the
''' overlays mtalk, KaoForm and ManForm. It answers 777 on opening, then every ReadTime tenths of a
''' second reads the command the controlling side wrote in this user's usersg row, applies the row,
''' does the command and answers 0. It answers 999 on closing.
''' </summary>
Public Class main
    Dim TalkF As Form, KaoF As Form, ManF As Form     '表示中のオーバーレイ

    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim r As DataRow
        DLDataRead()
        '舞台は画面全体
        MainXX = 0 : MainYY = 0 : MainWidth = ScreenWidth : MainHeight = ScreenHeight
        SetBounds(MainXX, MainYY, MainWidth, MainHeight)
        '透過色を指定
        BackColor = FromArgb(0, 0, 1)
        TransparencyKey = FromArgb(0, 0, 1)

        r = SgRead()
        If r Is Nothing Then Close() : Exit Sub
        ' A size still 0 in the row takes the picture's own size.
        If r("chaww") <= 0 AndAlso PPIC(r("chano")) IsNot Nothing Then r("chaww") = PPIC(r("chano")).Width : r("chahh") = PPIC(r("chano")).Height
        If r("manww") <= 0 AndAlso MPIC(r("manno")) IsNot Nothing Then r("manww") = MPIC(r("manno")).Width : r("manhh") = MPIC(r("manno")).Height
        SgSet(r)
        ' 操り側が読む大きさを書き戻す (manww/manhh は漫符の100%の大きさ)
        SgSql("UPDATE usersg SET mainxx=@mainxx,mainyy=@mainyy,mainww=@mainww,mainhh=@mainhh,gamww=@gamww,gamhh=@gamhh," &
              "chaww=@chaww,chahh=@chahh,manww=@manww,manhh=@manhh WHERE userid=@userid",
              "@mainxx", MainXX, "@mainyy", MainYY, "@mainww", MainWidth, "@mainhh", MainHeight, "@gamww", ScreenWidth, "@gamhh", ScreenHeight,
              "@chaww", ChaPicture.Width, "@chahh", ChaPicture.Height, "@manww", r("manww"), "@manhh", r("manhh"))
        ServerCmdOk(777)
        CmdTimer.Interval = ReadTime * 100
        CmdTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs sq on this user's data with @userid and the name/value pairs in pv (a Byte() goes as
    ''' binary). Returns the first table, or Nothing for an UPDATE or after an error.
    ''' </summary>
    Private Function SgSql(sq As String, ParamArray pv() As Object) As DataTable
        Dim ds As New DataSet
        Try
            Using cn As New SqlConnection(ConnectMojiB)
                Dim cm As New SqlCommand(sq, cn)
                cm.Parameters.AddWithValue("@userid", UserCode)
                For i As Integer = 0 To UBound(pv) Step 2
                    If TypeOf pv(i + 1) Is Byte() Then
                        cm.Parameters.Add(CStr(pv(i)), SqlDbType.Binary, pv(i + 1).Length).Value = pv(i + 1)
                    Else
                        cm.Parameters.AddWithValue(CStr(pv(i)), pv(i + 1))
                    End If
                Next
                Dim da As New SqlDataAdapter(cm)
                da.Fill(ds)
            End Using
        Catch ex As Exception
            MsgBox("通信が途切れました。(Display)" & vbCrLf & ex.Message, vbExclamation + vbOKOnly, "NetWork Err")
            Return Nothing
        End Try
        If ds.Tables.Count > 0 Then Return ds.Tables(0)
        Return Nothing
    End Function

    Private Function SgRead() As DataRow
        Dim t As DataTable = SgSql("SELECT chano,chaxx,chayy,chaww,chahh,manno,manxx,manyy,manww,manhh,manzoom,mantm,manhyo1," &
            "talkno,talkxx,talkyy,talktm,talkhyo1,talkhyo2,talksyu,talktxt,sndvol,pcsndvol,pcsndspeed," &
            "talkfontname,talkfontsize,talkfontcol,talkfontbold,talkfontitalic," &
            "kaono,kaoxx,kaoyy,kaotm,kaohyo1,kaofontname,kaofontsize,kaofontcol,kaofontbold,kaofontitalic,readtime" &
            " FROM usersg WHERE userid=@userid")
        If t Is Nothing OrElse t.Rows.Count < 1 Then Return Nothing
        Return t.Rows(0)
    End Function

    ''' <summary>
    ''' Shows the character as the row r says and sets the globals the overlays read.
    ''' </summary>
    Private Sub SgSet(r As DataRow)
        ChaPicture.Image = PPIC(r("chano"))
        ChaPicture.SetBounds(r("chaxx"), r("chayy"), r("chaww"), r("chahh"))
        TalkXX = r("talkxx") : TalkYY = r("talkyy") : TalkTM = r("talktm")
        TalkHyo1 = r("talkhyo1") : TalkHyo2 = r("talkhyo2") : TalkType = r("talksyu")
        TalkFontName = r("talkfontname").ToString : TalkFontSize = r("talkfontsize") : TalkFontCol = r("talkfontcol")
        TalkFontBold = r("talkfontbold") : TalkFontItalic = r("talkfontitalic")
        FaceLeft = r("kaoxx") : FaceTop = r("kaoyy") : FaceTime = r("kaotm") : FaceHyoMode = r("kaohyo1")
        KaoFontName = r("kaofontname").ToString : KaoFontSize = r("kaofontsize") : KaoFontCol = r("kaofontcol")
        KaoFontBold = r("kaofontbold") : KaoFontItalic = r("kaofontitalic")
        ManLeft = r("manxx") : ManTop = r("manyy") : ManZoom = r("manzoom")
        ManDisplayTime = r("mantm") : ManHyoMode = r("manhyo1")
        ManWidth = Int(r("manww") * ManZoom / 100 + 0.5) : ManHeight = Int(r("manhh") * ManZoom / 100 + 0.5)
    End Sub

    Private Sub CmdTimer_Tick(sender As Object, e As EventArgs) Handles CmdTimer.Tick
        Dim c As Short, r As DataRow
        ' Stopped while a command runs, so message boxes and voices do not let the next tick in.
        CmdTimer.Enabled = False
        c = ServerCmdRead()
        If c <> 0 And c <> 777 And c <> 999 Then
            r = SgRead()
            If r IsNot Nothing Then
                SgSet(r)
                If c = 895 Then Close() : Exit Sub     '終了 (999 は FormClosed で返す)
                CmdDo(c, r)
            End If
            ServerCmdOk(0)
        End If
        CmdTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' What a command does beyond SgSet, which already applied its columns (20, 50, 70, 72, 90, 92,
    ''' 110, 140, 142 and 160 need nothing more).
    ''' </summary>
    Private Sub CmdDo(c As Short, r As DataRow)
        Dim n As Integer, FN As String, L0 As Long
        On Error GoTo 10
        Select Case c
            Case 10, 40, 80, 130     '移動: 表示中のオーバーレイも動かす
                If OvOpen(TalkF) And TalkHyo2 <> 2 Then TalkF.Location = New Point(MainXX + TalkXX, MainYY + TalkYY)
                If OvOpen(KaoF) And FaceHyoMode <> 2 Then KaoF.Location = New Point(MainXX + FaceLeft, MainYY + FaceTop)
                If OvOpen(ManF) Then ManF.Location = New Point(MainXX + ManLeft, MainYY + ManTop)
            Case 30, 880     'キャラ表示 (880 は chano=1 ほか全設定)
                ChaPicture.Visible = True
            Case 32
                ChaPicture.Visible = False
            Case 60     '漫符 manno を表示
                ManImg = MPIC(r("manno"))
                OvShow(ManF, New ManForm)
            Case 62
                OvClose(ManF)
            Case 100    'トーク talkno: talkhyo1 0 文字と音声、1 文字のみ、2 音声のみ
                n = r("talkno")
                TalkT = TalkTxt(n)
                If TalkHyo1 <> 2 Then OvShow(TalkF, New mtalk)
                If TalkHyo1 <> 1 Then
                    If TalkType = 0 Then
                        If VoiceFlags(n) = 1 Then VoiceWavGo(IO.Path.Combine(My.Application.Info.DirectoryPath, "voice" & Format(n, "00") & ".wav"), 100 * r("sndvol"), 0)
                    Else
                        VoiceAuto(TalkT, 10 * r("pcsndvol"), Int(1.6 * r("pcsndspeed")) - 8)
                    End If
                End If
            Case 120    '自由文字を表示
                TalkT = r("talktxt").ToString
                OvShow(TalkF, New mtalk)
            Case 122    '自由文字を音声エンジンで話す
                VoiceAuto(r("talktxt").ToString, 10 * r("pcsndvol"), Int(1.6 * r("pcsndspeed")) - 8)
            Case 124    '録音された音声 (usergam 501) を再生
                If VoiceDoFlg Then VoiceWavClose()
                FN = IO.Path.Combine(My.Application.Info.DirectoryPath, "mk1.wav")
                IO.File.WriteAllBytes(FN, SgSql("SELECT gdata FROM usergam WHERE userid=@userid AND gnumber=501").Rows(0)("gdata"))
                VoiceWavGo(FN, 100 * r("sndvol"), 0)
            Case 150    '顔文字 kaono を表示
                FaceText = KaoTxt(r("kaono"))
                OvShow(KaoF, New KaoForm)
            Case 502    '舞台の画面を usergam 502 へ (操り側の背景)
                Dim bmp As New Bitmap(MainWidth, MainHeight), ms As New IO.MemoryStream
                Dim g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(MainXX, MainYY, 0, 0, bmp.Size)
                g.Dispose()
                bmp.Save(ms, Imaging.ImageFormat.Jpeg)
                bmp.Dispose()
                SgSql("UPDATE usergam SET gdata=@pic WHERE userid=@userid AND gnumber=502", "@pic", ms.ToArray)
            Case 800    '最新データをダウンロードして再表示 (data_dl と同じ)
                For n = 0 To 15
                    PPIC(n) = Nothing : MPIC(n) = Nothing
                Next
                ReadSvData1()
                DownLoadData()
                DnLoadCnt = HoniCnt
                KanriSet()
                SgSet(r)
            Case 820
                ReadTime = r("readtime")
                CmdTimer.Interval = ReadTime * 100
        End Select
        Exit Sub
10:
        L0 = MsgBox("データが不正です！(CMD " & c & ")" & vbCrLf & Err.Description, vbCritical + vbOKOnly, "エラー")
    End Sub

    Private Function OvOpen(f As Form) As Boolean
        Return f IsNot Nothing AndAlso Not f.IsDisposed
    End Function

    ''' <summary>
    ''' Shows nf in place of the overlay f, closing f first if it is still open. The stage takes the
    ''' focus back so that the release key still reaches it.
    ''' </summary>
    Private Sub OvShow(ByRef f As Form, nf As Form)
        OvClose(f)
        f = nf
        f.Show(Me)
        Focus()
    End Sub

    Private Sub OvClose(f As Form)
        If OvOpen(f) Then f.Close()
    End Sub

    Private Sub main_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' 解除キー (dousa_set): kaijokey1 = Shift を押したまま、kaijokey2 = F1～F12 または 無
        If e.Shift = kaijokey1 And (kaijokey2 = "無" Or e.KeyCode.ToString = kaijokey2) Then Close()
    End Sub

    Private Sub main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        CmdTimer.Enabled = False
        If VoiceDoFlg Then VoiceWavClose()
        OvClose(TalkF) : OvClose(KaoF) : OvClose(ManF)
        ServerCmdOk(999)
        Me.Dispose()
    End Sub
End Class
