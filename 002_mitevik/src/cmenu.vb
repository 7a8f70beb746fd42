' Drives the application's main menu form: it checks network availability at load, then on first
' show either checks the stored user ID or, for the "startuser" placeholder, finds or claims a
' trial ID in the SQL Server userdata table, tied to this machine's code. A successful ID setup
' sets RLUser, and the handlers for starting the main screen and for uploading data check it
' before doing anything. The private G-prefixed fields carry one userdata row from the query
' functions into StartSyori, which copies them into shared globals before calling KanriSet. Other
' menu handlers open settings dialogs, a help PDF or an updater program.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Boolean

Imports System.Data.SqlTypes

Public Class cmenu

    ''' <summary>
    ''' IDチェンジ
    ''' </summary>

    Dim GUserID As String
    ''' <summary>
    ''' GUserID and these fields hold the userdata row last read by GUserCheck or GuestUserId;
    ''' UserIdSet overwrites GUserLimit with the newly computed expiry.
    ''' </summary>
    Dim GUserDBNO As String
    Dim GUserLimit As String
    Dim GUserMailAddress As String

    ''' <summary>
    ''' Result of GUserCheck: True when this machine already holds a started trial ID.
    ''' </summary>
    Dim GuserExist As Boolean

    Private Sub MN210_Click(sender As Object, e As EventArgs) Handles MN210.Click

        ' MN210 and MN220 open the same chara_set dialog; the only difference between the two
        ' handlers is the GamSetFlg value set before the modal call.
        GamSetFlg = 0
        chara_set.ShowDialog()

    End Sub

    Private Sub MN220_Click(sender As Object, e As EventArgs) Handles MN220.Click
        GamSetFlg = 1
        chara_set.ShowDialog()
    End Sub

    Private Sub MN110_Click(sender As Object, e As EventArgs) Handles MN110.Click

        ' RLUser is cleared at load and set by StartSyori once an ID is valid; while it is False
        ' the main screen is refused.
        If RLUser Then

            '① サーバーから取り出し
            Call DnLoadSystem()

            '② アップロード以降にデータ更新があった場合は要警告
            If UpDateDtTm > UpDateUpTm Then
                Dim ljudge As Long
                ljudge = MsgBox("アップロード後にデータ編集されています。" + vbCrLf +
                         "アップロードしてください。",
                          MsgBoxStyle.Exclamation, "注意")
                data_up.ShowDialog()
                Exit Sub
            End If

            '&③ 起動画面を表示
pre_main:
            ' ReloadFlg is cleared before each showing, so the jump back repeats only when it was
            ' set during main's modal session, such as after an ID change; each pass reopens main.
            ReloadFlg = False
            main.ShowDialog()
            Application.DoEvents()

            '④ 新IDチェンジから戻りくるためのループ
            If ReloadFlg = True Then
                GoTo pre_main
            End If

        Else
            Dim Rval As Long
            Rval = MsgBox("サーバー接続がされていません。" + vbCrLf + "通信又はＩＤをご確認ください。",
                      MsgBoxStyle.Information, "制限")
        End If
    End Sub
    ''' <summary>
    ''' 設定	メニュー
    ''' </summary>
    Private Sub MN310_Click(sender As Object, e As EventArgs) Handles MN310.Click
        id_set.ShowDialog()

    End Sub

    Private Sub MN130_Click(sender As Object, e As EventArgs) Handles MN130.Click
        Me.Close()

    End Sub

    Private Sub MN230_Click(sender As Object, e As EventArgs) Handles MN230.Click

        talk_set.ShowDialog()

    End Sub

    Private Sub MN320_Click(sender As Object, e As EventArgs) Handles MN320.Click

        init_set.ShowDialog()

    End Sub

    Private Sub MN240_Click(sender As Object, e As EventArgs) Handles MN240.Click

        kao_set.ShowDialog()

    End Sub
    ''' <summary>
    ''' フォームLOAD
    ''' </summary>
    Private Sub cmenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DataSetNew = True

        ' RGB packs the components as a Win32 COLORREF value, which FromWin32 turns back into the
        ' light orange backdrop.
        Me.BackColor = ColorTranslator.FromWin32(RGB(255, 207, 125))

        '　操られ側にデータ送信時にクリア
        RLUser = False

        '　サーバー起動中は、別サーバーから起動していないかチェック　True:ロック
        ServerLock = False

        '　パソコンのシリアルナンバーを取得する
        Call Get_WMI()
        ' UserDemID identifies this PC; GUserCheck matches it and UserIdSet stores it in the
        ' sikicode column, which ties a trial ID to one machine.
        UserDemID = SikiCode()

        '　管理人データにて、プログラムの設定
        Call KanriRead()
        '　総書き込み数のカウント
        Call ConnectSet()

        ''' ネットワーク接続状況のチェック
        If My.Computer.Network.IsAvailable Then
            NetUse = True
        Else
            NetUse = False
            Dim Rval As Long
            Rval = MsgBox("ネットワークに接続していません。", MsgBoxStyle.Exclamation, "使用環境の問題")
            MN110.Enabled = False
            MN200.Enabled = False
            MN300.Enabled = False
            Exit Sub
        End If
    End Sub
    ''' <summary>
    '''   起動時に基本データから取り出し
    ''' </summary>
    Private Sub StartSyori()


        ' Path one: this machine has already started a trial ID, so only its expiry is checked.
        GuserExist = GUserCheck()
        Dim Rval As Long

        If GuserExist Then
            Dim SimeLimit As String
            Dim NowDate As String
            ''' 期限が迫っている場合は、警告する
            SimeLimit = DtDTHyo(GUserLimit)

            NowDate = Format(Now, "yyMMdd")

            ' Both values are six-digit yyMMdd strings, so string comparison orders them like the
            ' dates they encode; today greater than the limit means expired, while equal still
            ' passes.
            If NowDate > GUserLimit Then

                Rval = MsgBox("本パソコンでの使用期限は過ぎました。" + vbCrLf +
                   "[ID:" + GUserID + "][使用期限:" + SimeLimit + "]",
                    MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "期限切れ")

                KigenGire = True
            Else
                ' The row is copied into the shared globals before KanriSet runs, so it sees them
                ' set.
                UserCode = GUserID
                Dbkubun = GUserDBNO
                Userkigen = GUserLimit
                usermailaddress = GUserMailAddress

                Call KanriSet()
                RLUser = True
            End If

            Exit Sub
        End If

        ''' 試用IDが登録してあるための、Accessからを取得し、試用IDを設定する。
        Dim MRet As Boolean

        Application.DoEvents()

        ' Path two: this PC has no trial ID yet, so the first unclaimed one is taken.
        MRet = GuestUserId()

        If MRet = True Then
            ' UserCode must hold the new ID before UserIdSet, whose UPDATE selects the row by it;
            ' UserIdSet also fills GUserLimit, so Userkigen is copied only afterwards.
            UserCode = GUserID
            Dbkubun = GUserDBNO
            ' 日時と使用期限を設定する
            Call UserIdSet()
            Userkigen = GUserLimit
            ' 現在環境を設定する
            Call KanriSet()
            Rval = MsgBox("試用版ID [" + GUserID + "] を設定しました。" + vbCrLf +
                  "操られ側にも同じIDを設定してください。", MsgBoxStyle.Information, "IDの設定")

            '操り側システムの初期データをアップロードする
            '  キャラクター・漫符・トーク・顔文字・システムデータの５件

            Call ConnectSet()

            Rval = MsgBox("セットアップ時データをアップロードします。", MsgBoxStyle.Information, "確認")

            ' Each step sets LB3 and calls DoEvents so the label repaints before the next blocking
            ' upload runs on the UI thread.
            LB3.Text = "システム情報アップロード中"
            Application.DoEvents()
            Call UpLoad_System()

            LB3.Text = "キャラアップロード中"
            Application.DoEvents()

            Call ChaUpload()

            LB3.Text = "漫符アップロード中"
            Application.DoEvents()

            Call ManUpload()

            LB3.Text = "トークアップロード中"
            Application.DoEvents()
            Call Talkupload()

            LB3.Text = "顔文字アップロード中"
            Application.DoEvents()
            Call KaoUpLoad()

            LB3.Text = "コマンド初期値送信中"
            Application.DoEvents()
            Call SgDataUpLoad()

            LB3.Text = "ダウンロード要求送信中"
            Application.DoEvents()
            Call UpLoadSet()

            LB3.Text = ""

            Rval = MsgBox("セットアップ時データをアップロードは終了しました。",
                           MsgBoxStyle.Information, "処理結果")

            RLUser = True

        End If
    End Sub

    ''' <summary>
    ''' ファイルメニュー
    ''' </summary>

    Private Sub MN120_Click(sender As Object, e As EventArgs) Handles MN120.Click

        maru_file.ShowDialog()

    End Sub

    Private Sub CmdVUP_Click(sender As Object, e As EventArgs) Handles CmdVUP.Click
        '今バージョンの取り出し
        NowVersion = 100 * Val(A_string.Right(LB5.Text, 4))

        '最新バージョンと比べて、新しければプログラムを起動して終了
        Dim UpdateCheck As Boolean
        ' When VersionCheck returns True, the updater marucvup.exe in the program folder is
        ' started, and this form keeps running.
        UpdateCheck = connectmain.VersionCheck

        '最新バージョンは、プログラムを起動して終了

        If UpdateCheck Then

            Dim Exe_File As String
            Exe_File = My.Application.Info.DirectoryPath + "\marucvup.exe"

            Call Process.Start(Exe_File)

        End If

    End Sub
    ''' <summary>
    ''' 会員管理データアップロード処理
    ''' </summary>
    Private Sub MN250_Click(sender As Object, e As EventArgs) Handles MN250.Click

        If RLUser Then
            data_up.ShowDialog()

        Else
            Dim Rval As Long
            Rval = MsgBox("サーバー接続ができません。" + vbCrLf + "通信又はＩＤをご確認ください。",
                      MsgBoxStyle.Information, "制限")
            Exit Sub

        End If
    End Sub
    ''' <summary>
    ''' 試用版ＩＤ割り当て
    ''' </summary>

    Private Function GUserCheck() As Boolean

        Dim Ret As Boolean
        Ret = False

        ' Any error jumps to Line_ERR, which shows a network message and returns False. That is
        ' the same result as finding no row, so StartSyori then tries to claim a new ID.
        On Error GoTo Line_ERR

        Dim sqlConnection1 As New SqlConnection
        Dim cmd As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As DataSet
        Dim sqlstr As String

        Dim Retcode As Short

        sqlstr = "SELECT userid,dbno,uselimit,mailaddress " &
                            "FROM userdata WHERE guestcheck=1 and startsyori=1 and sikicode=@sikicode"

        sqlConnection1.ConnectionString = ConnectMojiA
        cmd = New SqlCommand(sqlstr, sqlConnection1)
        ' If substitutes an empty string when UserDemID is Nothing, because AddWithValue with
        ' Nothing leaves the parameter without a value and the query fails.
        cmd.Parameters.AddWithValue("@sikicode", If(UserDemID, ""))
        adp = New SqlDataAdapter(cmd)
        ds = New DataSet
        adp.Fill(ds)

        If ds.Tables(0).Rows.Count < 1 Then

            '未使用　見つからなかった場合
            Exit Function
            ''' 未使用の場合もある
        End If

        ' Only the first row is used when several match.
        GUserID = ds.Tables(0).Rows(0).Item("userid").ToString
        GUserDBNO = ds.Tables(0).Rows(0).Item("dbno").ToString
        GUserLimit = ds.Tables(0).Rows(0).Item("uselimit").ToString
        GUserMailAddress = ds.Tables(0).Rows(0).Item("mailaddress").ToString
        Ret = True
        Retcode = MsgBox("試用版IDが割り当てられました。" + vbCrLf +
                      "[" + GUserID + "]", MsgBoxStyle.Information, "初回起動")

        sqlConnection1.Close()
        sqlConnection1.Dispose()

        ' Returning here keeps the success path from falling into the error handler below.
        Return Ret

Line_ERR:
        '何らかのりゆうでみ通信ができない
        Retcode = MsgBox("通信ができない又はＩＤが合っていません。",
             MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "NetWork Err")

        Return Ret
    End Function
    ''' <summary>
    ''' テストID取り出し処理
    ''' </summary>
    Private Function GuestUserId() As Boolean

        Dim Ret As Boolean
        Ret = False

        On Error GoTo Line_ERR

        Dim sqlConnection1 As New SqlConnection
        Dim cmd As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As DataSet
        Dim sqlstr As String
        Dim Rval As Long
        ''' 5/27 修正 userを取得していなかった・・・
        sqlstr = "SELECT userid,dbno,uselimit,sikicode " &
                            "FROM userdata WHERE startsyori=0 and guestcheck=1"

        ' startsyori=0 marks trial IDs not yet handed out; the query has no ORDER BY, so the
        ' server decides which free row comes first.
        sqlConnection1.ConnectionString = ConnectMojiA
        cmd = New SqlCommand(sqlstr, sqlConnection1)
        adp = New SqlDataAdapter(cmd)
        ds = New DataSet
        adp.Fill(ds)

        If ds.Tables(0).Rows.Count < 1 Then
            '未使用　見つからなかった場合
            Rval = MsgBox("試用版のIDの配布本数なくなりました。弊社までお問い合わせください。",
            MsgBoxStyle.Information, "本数制限")
            Exit Function
        End If
        ' Only userid and dbno are kept; UserIdSet computes the expiry afresh.
        GUserID = ds.Tables(0).Rows(0).Item("userid").ToString
        GUserDBNO = ds.Tables(0).Rows(0).Item("dbno").ToString
        Ret = True

        sqlConnection1.Close()
        sqlConnection1.Dispose()
        Return Ret

Line_ERR:
        '何らかのりゆうでみ通信ができない
        Rval = MsgBox("通信ができない又はＩＤが合っていません。",
         MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "NetWork Err")

        Return Ret


    End Function

    ''' <summary>
    ''' テストID情報日時と使用期限の設定
    ''' </summary>

    Private Sub UserIdSet()

        Dim sqlstr As String

        Dim DtTMS As Date
        ' The trial lasts ten days from now; AddDays handles month and year rollover before the
        ' date is formatted as yyMMdd.
        DtTMS = Now.AddDays(10)

        Dim NowDt As String
        NowDt = Format(Now, "yyMMdd")

        Dim LimitDt As String
        LimitDt = Format(DtTMS, "yyMMdd")

        ''' 使用期限のカウントをグローバル変数に
        GUserLimit = LimitDt

        ' Claims the row: once it records this PC's code and startsyori=1, GuestUserId no longer
        ' offers it and GUserCheck finds it on later starts.
        sqlstr = "UPDATE userdata SET usestart=@usestart,uselimit =@uselimit," +
                      "sikicode=@sikicode,startsyori=1 WHERE userid=@userid"

        ' Using closes the connection even if ExecuteNonQuery throws; such an exception is not
        ' caught here and passes up to StartSyori.
        Using cn As New SqlConnection(ConnectMojiA)
            Dim cmd As New SqlCommand(sqlstr, cn)
            cmd.Parameters.AddWithValue("@usestart", NowDt)
            cmd.Parameters.AddWithValue("@uselimit", LimitDt)
            cmd.Parameters.AddWithValue("@sikicode", If(UserDemID, ""))
            cmd.Parameters.AddWithValue("@userid", If(UserCode, ""))
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub cmenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Application.DoEvents()

        '　ネットワーク接続が無い場合のプログラムを終了する
        If NetUse = False Then
            Exit Sub
        End If

        Application.DoEvents()

        ''' 起動時の初期値設定前処理
        If FirstLoad = True Then
            ' FirstLoad limits the data initialisation and KanriSet to the first time the form is
            ' shown.
            Call HoniDataInit()
            FirstLoad = False
            Call KanriSet()
        End If

        ' LB3 shows progress text only while the ID handling below runs.
        LB3.Visible = True
        Application.DoEvents()

        '操られ側のＩＤチェックを実行する
        If UserCode = "startuser" Then
            '   起動時の１回限りの処理を行う  2023.2.13
            Call StartSyori()
        Else

            Dim RecRセット As Boolean
            ' Any other stored ID is checked by UserIdCheck; its return value is stored but not
            ' acted on here.
            RecRセット = UserIdCheck(UserCode, 0)
        End If

        LB3.Visible = False
    End Sub

    Private Sub TM1_Tick(sender As Object, e As EventArgs)
        ' Blinks the status label by flipping its visibility on each tick.
        LB3.Visible = Not LB3.Visible
        Application.DoEvents()
    End Sub

    Private Sub MN400_Click(sender As Object, e As EventArgs) Handles MN400.Click

    End Sub

    Private Sub NM410_Click(sender As Object, e As EventArgs) Handles NM410.Click

        Dim PdfFile As String
        PdfFile = My.Application.Info.DirectoryPath + "\honicdoc.pdf"

        On Error GoTo HelpErr

        Dim nm As String
        nm = PdfFile ' ここにファイルを    
        ' cmd's start command opens the PDF with its associated viewer; the empty quoted argument
        ' is the window title, so the quoted path is not taken as the title.
        Call Shell(Environ("ComSpec") + " /c start """" """ + nm + """", AppWinStyle.MinimizedFocus, False)

ERR_exit:
        Exit Sub

HelpErr:
        ' Errors raised by Shell land here, and Resume returns to the exit label.
        MsgBox("ヘルプファイルが見つかりません！")

        Resume ERR_exit

    End Sub

    Private Sub MN100_Click(sender As Object, e As EventArgs) Handles MN100.Click

    End Sub
End Class
