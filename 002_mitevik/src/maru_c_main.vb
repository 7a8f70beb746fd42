' Holds the program's global settings in module fields and moves them between memory and two text
' record files in the program folder: KANKYOU.REC for connection and user settings, and
' HONIDATA.REC for image paths, texts, fonts, colours and sound levels. Each Read routine must
' consume fields in exactly the order its matching Set routine writes them. On any read or write
' error, a routine shows a message and falls back to its Init routine, which fills in defaults and
' saves them through the Set routine. ConnectSet builds two SQL Server connection strings from the
' loaded address parts and Dbkubun, so KanriRead or KanriInit must run first. Small helpers cover
' a millisecond wait that keeps the UI responsive, stamp formatting, a desktop shortcut and a
' control-array index lookup.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports IWshRuntimeLibrary

Module maru_c_main

    ''' <summary>
    ''' Millisecond readings from timeGetTime taken by TMwaitMM; nEnd minus nStart is the elapsed
    ''' time it compares with the requested wait.
    ''' </summary>
    Private nStart As Long
    Private nEnd As Long
    ''' <summary>
    ''' When True, TMwaitMM stops waiting on its next loop pass, however little time has passed.
    ''' </summary>
    Private FcEnd As Boolean
    Public ReloadFlg As Boolean
    Public RLUser As Boolean
    Public KigenGire As Boolean
    ''' <summary>
    ''' Set True after every successful KanriSet or HoniDataSet; while it is True, HoniDataSet
    ''' writes a fresh timestamp instead of the one loaded from the file.
    ''' </summary>
    Public DataSetNew As Boolean
    Public UserDemID As String
    Public NetUse As Boolean
    Public NowVersion As Short
    '1=親のflg取消，2=子のflg取消
    Public GamSetFlg As Integer

    ''' <summary>
    ''' Twelve-character yyMMddHHmmss stamp, stored as the first record of HONIDATA.REC; TmDtHyo
    ''' turns it into display form.
    ''' </summary>
    Public UpDateDtTm As String
    ''' <summary>
    ''' Copy of the stamp as last loaded by HoniDataRead; HoniDataSet writes it back unchanged when
    ''' DataSetNew is False.
    ''' </summary>
    Public UpDateDtTmOld As String
    Public UpDateUpTm As String
    Public UpDateCnt As Integer

    ''' <summary>
    ''' Windows multimedia timer that returns milliseconds since Windows started, as an unsigned
    ''' 32-bit count.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    ''' <summary>
    ''' The four address parts, saved as the first four KANKYOU.REC records; ConnectSet treats 255
    ''' in all four as a request for the named host.
    ''' </summary>
    Public ipadd1 As Short
    Public ipadd2 As Short
    Public ipadd3 As Short
    Public ipadd4 As Short
    Public usermailaddress As String
    Public UserCode As String
    Public Dbkubun As String
    Public Userkigen As String
    Public EnvFlnameW As String
    Public EnvFlnameR As String
    Public FirstLoad As Boolean
    ''' <summary>
    ''' Held here in plain form; KANKYOU.REC stores it with its two four-character halves swapped.
    ''' </summary>
    Public LockCode As String
    Public KaijoSet As Boolean
    Public ServerLock As Boolean
    Public LockUserCode As String
    Public IdLock As Byte
    Public SvLockCode As String
    Public LockKaijoEV As Byte

    Public TalkFontItalic As Byte
    Public TalkFontBold As Byte
    Public TalkFontName As String
    Public TalkFontSize As Short
    Public TalkFontCol As Integer
    Public TalkTM As Byte
    Public TalkHyo1 As Byte
    '1=画面タッチの時だけ文字を消す。2=止める
    Public TalkHyo2 As Byte
    '1=スルー音声を有効にする
    Public TalkSyu As Byte
    'デフォは0

    Public KaoFontItalic As Byte
    Public KaoFontBold As Byte
    Public KaoFontName As String
    Public KaoFontSize As Short
    Public KaoFontCol As Integer
    Public KaoTM As Byte
    Public KaoHyo1 As Byte
    '1=顔イラストクリック（直接操作）したら消す
    Public ManTM As Byte
    Public ManHyo1 As Byte
    '1=マンガもクリックで消える
    Public BgCol As Integer
    Public ChaHyo1 As Byte
    '1=メニューから顔クリックはイラストと文字

    Public PFNM(15) As String
    Public PFNMKAK(15) As String
    Public PFLG(15) As Integer
    Public PI_H(15) As Integer
    Public PI_W(15) As Integer
    Public PI_HT(15) As Integer
    Public PI_WT(15) As Integer

    Public MFNM(15) As String
    Public MFNMKAK(15) As String
    Public MFLG(15) As Integer
    Public MI_H(15) As Integer
    Public MI_W(15) As Integer
    Public MI_HT(15) As Integer
    Public MI_WT(15) As Integer

    Public TalkTxt(15) As String
    Public ReadTime As Byte
    Public VoiceFNM(15) As String
    ''' <summary>
    ''' 32 entries, 0 to 31, saved after the 16 talk and voice pairs in HONIDATA.REC.
    ''' </summary>
    Public KaoTxt(31) As String

    ''' <summary>
    ''' Six colours kept as OLE integers from ColorTranslator.ToOle, which packs the blue, green and
    ''' red bytes, so Color.Yellow becomes &amp;HFFFF (65535).
    ''' </summary>
    Public BaseCol(5) As Long

    Public SndVol1 As Byte
    Public SndVol2 As Byte
    Public SndVol3 As Byte
    Public PCSndVol1 As Byte
    Public PCSndVol2 As Byte
    Public PCSndVol3 As Byte
    Public PCSndSpeed1 As Byte
    Public PCSndSpeed2 As Byte
    Public PCSndSpeed3 As Byte
    ''' <summary>
    ''' These three selectors are saved like the other sound values, but HoniDataRead resets them to
    ''' 1, 0 and 1 after loading.
    ''' </summary>
    Public SndVolUse As Byte
    Public PCSndVolUse As Byte
    Public PCSndSpeedUse As Byte

    Public DlgSyoriFL As Byte
    Public ConnectMojiA As String
    Public ConnectMojiB As String

    Public DlgXX As Short
    Public DlgYY As Short
    Public VoiceNo As Integer
    Public VoiceFLName As String
    Public VoiceTXT As String
    Public VoiceDoFlg As Boolean

    Public HaikeiNow As Image
    Public NiniVoice As Boolean

    ''' <summary>
    ''' Loops until more than NM milliseconds have passed since the call or FcEnd becomes True. Both
    ''' exits set the result to True, so any call that returns gives True. For NM = 500, it returns
    ''' once the timer difference reaches 501.
    ''' </summary>
    Function TMwaitMM(ByVal NM As Long) As Boolean
        TMwaitMM = False
        nStart = timeGetTime
        Do
            nEnd = timeGetTime
            If nEnd - nStart > NM Then
                TMwaitMM = True
                Exit Do
            End If
            If FcEnd = True Then
                TMwaitMM = True
                Exit Do
            End If
            ' Lets forms paint and handle input during the wait; without it, the UI thread would
            ' freeze for the whole interval.
            Application.DoEvents()
        Loop
    End Function


    ''' <summary>
    ''' Builds ConnectMojiA for the giveid catalog and ConnectMojiB for a catalog named givedat plus
    ''' Dbkubun, so Dbkubun "01" gives givedat01. Run it after the address parts and Dbkubun are
    ''' loaded, because both strings are built from them at call time and are not rebuilt when those
    ''' fields change.
    ''' </summary>
    Public Sub ConnectSet()

        Dim TmpSTR As String
        Dim ConnectHostName As String

        ' All four parts equal to 255 means "use the named host". Any other value connects by IP
        ' on port 1433 to the SQLEXPRESS instance, in the form a1.a2.a3.a4\SQLEXPRESS,1433.
        If ipadd1 = 255 And ipadd2 = 255 And ipadd3 = 255 And ipadd4 = 255 Then
            ConnectHostName = "dbserver.example\SQLEXPRESS"
        Else
            ConnectHostName = ipadd1 & "." & ipadd2 & "." & ipadd3 & "." & ipadd4 & "\SQLEXPRESS,1433"
        End If

        TmpSTR = ""
        TmpSTR = "Server=" & ConnectHostName & ";"
        TmpSTR = TmpSTR & "User ID=<user>;"
        TmpSTR = TmpSTR & "Password=<password>;"
        TmpSTR = TmpSTR & "Initial Catalog=giveid"
        ConnectMojiA = TmpSTR

        TmpSTR = ""
        TmpSTR = "Server=" & ConnectHostName & ";"
        TmpSTR = TmpSTR & "User ID=<user>;"
        TmpSTR = TmpSTR & "Password=<password>;"
        TmpSTR = TmpSTR & "Initial Catalog=givedat" & Dbkubun

        ConnectMojiB = TmpSTR

    End Sub

    ''' <summary>
    ''' Reads KANKYOU.REC field by field with Input, in the same order KanriSet writes them, then
    ''' restores LockCode by swapping the halves of the last record back. Any failure, such as a
    ''' missing file or a value that cannot convert, jumps to ER. ER tells the user and replaces all
    ''' environment settings with defaults through KanriInit, which also overwrites the file.
    ''' </summary>
    Public Sub KanriRead()

        Dim ERRR As Short
        Dim DirL As String
        Dim Fn As Integer
        Dim buf As String

        Fn = FreeFile()
        On Error GoTo ER

        DirL = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        FileClose(Fn)
        FileOpen(Fn, DirL, OpenMode.Input)

        Input(Fn, ipadd1)
        Input(Fn, ipadd2)
        Input(Fn, ipadd3)
        Input(Fn, ipadd4)
        Input(Fn, usermailaddress)
        Input(Fn, UserCode)
        Input(Fn, Dbkubun)
        Input(Fn, Userkigen)
        Input(Fn, EnvFlnameW)
        Input(Fn, EnvFlnameR)
        Input(Fn, FirstLoad)
        Input(Fn, buf)

        FileClose(Fn)

        ' Swapping halves again undoes the save-time swap: a stored "1234ABCD" becomes "ABCD1234".
        ' Any record whose length is not 8 yields an empty LockCode.
        LockCode = LockCodeCipR(buf)
        Exit Sub

ER:
        ERRR = MsgBox("データが不正です！(KANRIREAD)" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(Fn)
        ERRR = MsgBox("環境設定データを初期設定に戻します。", MsgBoxStyle.Exclamation, "ほにまる")
        KanriInit()

    End Sub

    ''' <summary>
    ''' Loads HONIDATA.REC in the exact sequence HoniDataSet writes it: the stamp, 16 PFNM paths, 16
    ''' MFNM paths, 16 interleaved TalkTxt and VoiceFNM pairs, 32 KaoTxt entries, the font and
    ''' display settings, six colours and twelve sound bytes. A field added or moved in only one of
    ''' the two routines makes every later field read from the wrong record. An error anywhere
    ''' resets all these settings through HoniDataInit, which rewrites the file.
    ''' </summary>
    Public Sub HoniDataRead()

        Dim ERRR As Short
        Dim DirL As String
        Dim Fn As Integer
        Dim cnt As Integer

        Fn = FreeFile()
        On Error GoTo ER

        DirL = My.Application.Info.DirectoryPath & "\HONIDATA.REC"
        FileClose(Fn)
        FileOpen(Fn, DirL, OpenMode.Input)

        Input(Fn, UpDateDtTm)

        For cnt = 0 To 15
            Input(Fn, PFNM(cnt))
        Next

        For cnt = 0 To 15
            Input(Fn, MFNM(cnt))
        Next

        For cnt = 0 To 15
            Input(Fn, TalkTxt(cnt))
            Input(Fn, VoiceFNM(cnt))
        Next

        For cnt = 0 To 31
            Input(Fn, KaoTxt(cnt))
        Next

        Input(Fn, TalkFontName)
        Input(Fn, TalkFontSize)
        Input(Fn, TalkFontCol)
        Input(Fn, TalkFontBold)
        Input(Fn, TalkFontItalic)
        Input(Fn, TalkTM)
        Input(Fn, TalkHyo1)
        Input(Fn, TalkHyo2)
        Input(Fn, TalkSyu)
        Input(Fn, KaoFontName)
        Input(Fn, KaoFontSize)
        Input(Fn, KaoFontCol)
        Input(Fn, KaoFontBold)
        Input(Fn, KaoFontItalic)
        Input(Fn, KaoTM)
        Input(Fn, KaoHyo1)
        Input(Fn, ManTM)
        Input(Fn, ManHyo1)
        Input(Fn, ChaHyo1)
        Input(Fn, ReadTime)

        For cnt = 0 To 5
            Input(Fn, BaseCol(cnt))
        Next

        Input(Fn, SndVol1)
        Input(Fn, SndVol2)
        Input(Fn, SndVol3)
        Input(Fn, PCSndVol1)
        Input(Fn, PCSndVol2)
        Input(Fn, PCSndVol3)
        Input(Fn, PCSndSpeed1)
        Input(Fn, PCSndSpeed2)
        Input(Fn, PCSndSpeed3)
        Input(Fn, SndVolUse)
        Input(Fn, PCSndVolUse)
        Input(Fn, PCSndSpeedUse)

        SndVolUse = 1
        PCSndVolUse = 0
        PCSndSpeedUse = 1
        FileClose(Fn)

        ' Kept so that a later HoniDataSet with DataSetNew False writes back the stamp that was
        ' loaded rather than a new one.
        UpDateDtTmOld = UpDateDtTm

        Exit Sub

ER:
        ERRR = MsgBox("データが不正です！(HONIDATA-READ)" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(Fn)
        ERRR = MsgBox("設定データを初期設定に戻します。", MsgBoxStyle.Exclamation, "ほにまる")
        HoniDataInit()

    End Sub


    ''' <summary>
    ''' Returns an 8-character input with its halves swapped, so "ABCD1234" becomes "1234ABCD"; any
    ''' other length gives an empty string. LockCodeCipR does the same swap, so each undoes the
    ''' other.
    ''' </summary>
    Private Function LockCodeCip(ByVal D1 As String) As String
        LockCodeCip = ""
        If Len(D1) <> 8 Then Exit Function

        LockCodeCip = Right(D1, 4) & Left(D1, 4)

    End Function

    Private Function LockCodeCipR(ByVal D1 As String) As String
        LockCodeCipR = ""
        If Len(D1) <> 8 Then Exit Function

        LockCodeCipR = Right(D1, 4) & Left(D1, 4)

    End Function

    ''' <summary>
    ''' Fills every field that HoniDataSet writes with defaults, saves them through HoniDataSet, and
    ''' then tells the user. The default media are in the data folder beside the executable: p01.png
    ''' to p16.png, m01.png to m16.png, and v01.wav to v16.wav.
    ''' </summary>
    Public Sub HoniDataInit()

        Dim ERRR As Short
        Dim cnt As Byte

        ' This stamp reaches the file only if DataSetNew is True when HoniDataSet runs; otherwise
        ' UpDateDtTmOld is written.
        UpDateDtTm = Format(Now, "yyMMddHHmmss")

        For cnt = 0 To 15
            ' Right keeps the last two characters, so cnt 0 gives p01 and cnt 15 gives p16.
            PFNM(cnt) = IO.Path.Combine(My.Application.Info.DirectoryPath, "data", "p" & Right("00" & CStr(cnt + 1), 2) & ".png")
            MFNM(cnt) = IO.Path.Combine(My.Application.Info.DirectoryPath, "data", "m" & Right("00" & CStr(cnt + 1), 2) & ".png")
        Next

        For cnt = 0 To 15
            PFNMKAK(cnt) = "png"
            MFNMKAK(cnt) = "png"
            PFLG(cnt) = "1"
            MFLG(cnt) = "1"
        Next

        TalkTxt(0) = "こんにちは"
        TalkTxt(1) = "ほにまるです"
        TalkTxt(2) = "ほにほに"
        TalkTxt(3) = "にほー"
        TalkTxt(4) = "ほにー"
        TalkTxt(5) = "ありがう"
        TalkTxt(6) = "すき"
        TalkTxt(7) = "いら"
        TalkTxt(8) = "きらい"
        TalkTxt(9) = "いや"
        TalkTxt(10) = "むり"
        TalkTxt(11) = "やだ"
        TalkTxt(12) = "やば"
        TalkTxt(13) = "てってけてー"
        TalkTxt(14) = "ほななー"
        TalkTxt(15) = "さようなら"

        For cnt = 0 To 15
            ' Padding with a single "0" gives the same two-digit names, because cnt + 1 is at most
            ' 16.
            VoiceFNM(cnt) = My.Application.Info.DirectoryPath & "\data\v" & Right("0" & CStr(cnt + 1), 2) & ".wav"
        Next

        KaoTxt(0) = "(^-^*)/ "
        KaoTxt(1) = " (´▽｀)ｱﾘｶﾞﾄ"
        KaoTxt(2) = "〇(＞∀＜)〇"
        KaoTxt(3) = "<(_ _)>"
        KaoTxt(4) = "(≧△≦)ｲﾔー"
        KaoTxt(5) = "(-ω- )o＜"
        KaoTxt(6) = "ﾊｰｲ(^O^)/"
        KaoTxt(7) = "ｷﾀ━(ﾟ∀ﾟ)━!"
        KaoTxt(8) = "(･ω･)bｸﾞｯ"
        KaoTxt(9) = "(￣∇￣*)ゞｴﾍﾍ"
        KaoTxt(10) = "(>_<)"
        KaoTxt(11) = "(￣＾￣#)"
        KaoTxt(12) = "(￣◇￣*)エェッ！？"
        KaoTxt(13) = "ｳﾝ！(^^)"
        KaoTxt(14) = "（×ω×）"
        KaoTxt(15) = "(・ω・)ノ"
        KaoTxt(16) = "(o´д`o)=３"
        KaoTxt(17) = "(@￣ρ￣@)ｳﾏｿｰ"
        KaoTxt(18) = "（￣ー￣）ﾆﾔﾘ"
        KaoTxt(19) = "てへぺろ(・ω<)☆"
        KaoTxt(20) = "(´･д･`)ﾔﾀﾞ"
        KaoTxt(21) = "(･_･、)"
        KaoTxt(22) = "( *^^人)"
        KaoTxt(23) = "(￣д￣)ｴｰ "
        KaoTxt(24) = " ヽ(^^ )"
        KaoTxt(25) = "(≧人≦)"
        KaoTxt(26) = "(o_ _)o.。oOO"
        KaoTxt(27) = "(-。－；)"
        KaoTxt(28) = "(；ﾟДﾟ)"
        KaoTxt(29) = "(｡ゝω･)b"
        KaoTxt(30) = "／(^o^)＼ｵﾜﾀ"
        KaoTxt(31) = "(/_・、)/~~"

        TalkFontName = "MS UI Gothic"
        TalkFontSize = 36
        TalkFontCol = 0
        TalkFontItalic = 0
        TalkFontBold = 0
        TalkTM = 5
        TalkHyo1 = 0
        TalkHyo2 = 0
        TalkSyu = 0
        KaoFontName = "MS UI Gothic"
        KaoFontSize = 36
        KaoFontCol = 0
        KaoFontItalic = 0
        KaoFontBold = 0
        KaoTM = 5
        KaoHyo1 = 0
        ManTM = 5
        ManHyo1 = 0
        ChaHyo1 = 0
        ReadTime = 2
        ' The second group of three colours repeats the first.
        BaseCol(0) = ColorTranslator.ToOle(Color.SaddleBrown)
        BaseCol(1) = ColorTranslator.ToOle(Color.Yellow)
        BaseCol(2) = ColorTranslator.ToOle(Color.Green)
        BaseCol(3) = ColorTranslator.ToOle(Color.SaddleBrown)
        BaseCol(4) = ColorTranslator.ToOle(Color.Yellow)
        BaseCol(5) = ColorTranslator.ToOle(Color.Green)
        SndVol1 = 10
        SndVol2 = 6
        SndVol3 = 3
        PCSndVol1 = 10
        PCSndVol2 = 8
        PCSndVol3 = 5
        PCSndSpeed1 = 7
        PCSndSpeed2 = 5
        PCSndSpeed3 = 3
        SndVolUse = 1
        PCSndVolUse = 0
        PCSndSpeedUse = 1
        ' If this save fails, HoniDataSet's handler calls HoniDataInit once more, and its
        ' Resetting flag stops any further round.
        HoniDataSet()
        ERRR = MsgBox("設定データを初期設定にしました。", MsgBoxStyle.Information, "設定データの初期化")

    End Sub


    ''' <summary>
    ''' Sets defaults for every field KanriSet writes, then saves them. With LockCode empty,
    ''' LockCodeCip returns an empty string, so the last record is written empty.
    ''' </summary>
    Public Sub KanriInit()
        '環境設定のみを初期化
        Dim ERRR As Short

        ipadd1 = 203
        ipadd2 = 0
        ipadd3 = 113
        ipadd4 = 115

        usermailaddress = ""
        UserCode = "startuser"
        Dbkubun = "01"
        Userkigen = ""
        EnvFlnameW = My.Application.Info.DirectoryPath & "\honihoni.mru"
        EnvFlnameR = My.Application.Info.DirectoryPath & "\honihoni.mru"
        FirstLoad = True
        LockCode = ""

        ' A failure here makes KanriSet's handler call KanriInit once more, guarded by its
        ' Resetting flag.
        KanriSet()
        ERRR = MsgBox("環境設定データを初期設定にしました。", MsgBoxStyle.Information, "環境設定の初期化")
    End Sub

    ''' <summary>
    ''' Writes the environment fields to KANKYOU.REC with WriteLine, which quotes strings and marks
    ''' Booleans so that Input in KanriRead parses them back into the same types. LockCode is
    ''' written with its halves swapped. OpenMode.Output empties the file first, so an error partway
    ''' through leaves only the records already written. A successful save sets DataSetNew.
    ''' </summary>
    Public Sub KanriSet()

        Dim ERRR As Short
        Static Resetting As Boolean
        Dim DirL As String
        Dim buf As String
        Dim Fn As Integer

        Fn = FreeFile()
        On Error GoTo ER

        DirL = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        FileClose(Fn)
        FileOpen(Fn, DirL, OpenMode.Output)

        WriteLine(Fn, ipadd1)
        WriteLine(Fn, ipadd2)
        WriteLine(Fn, ipadd3)
        WriteLine(Fn, ipadd4)
        WriteLine(Fn, usermailaddress)
        WriteLine(Fn, UserCode)
        WriteLine(Fn, Dbkubun)
        WriteLine(Fn, Userkigen)
        WriteLine(Fn, EnvFlnameW)
        WriteLine(Fn, EnvFlnameR)
        WriteLine(Fn, FirstLoad)

        buf = LockCodeCip(LockCode)
        WriteLine(Fn, buf)

        FileClose(Fn)
        DataSetNew = True
        Exit Sub

ER:
        ERRR = MsgBox("データが不正です！(KANRISET)" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(Fn)
        ' KanriInit saves through here again: when that save fails too, the reset is not repeated.
        If Resetting Then Exit Sub
        Resetting = True
        ERRR = MsgBox("環境設定データを初期設定に戻します。", MsgBoxStyle.Exclamation, "ほにまる")
        KanriInit()
        Resetting = False

    End Sub

    ''' <summary>
    ''' Rewrites HONIDATA.REC in the order HoniDataRead expects. The first record is a new stamp
    ''' when DataSetNew is True and otherwise the stamp last loaded; a new stamp updates UpDateDtTm
    ''' but not UpDateDtTmOld. Success sets DataSetNew True, so later saves keep stamping afresh
    ''' while it stays True.
    ''' </summary>
    Public Sub HoniDataSet()

        Dim ERRR As Short
        Static Resetting As Boolean
        Dim DirL As String
        Dim Fn As Integer
        Dim cnt As Integer

        Fn = FreeFile()
        On Error GoTo ER

        DirL = My.Application.Info.DirectoryPath & "\HONIDATA.REC"
        FileClose(Fn)
        FileOpen(Fn, DirL, OpenMode.Output)

        If DataSetNew = True Then
            UpDateDtTm = Format(Now, "yyMMddHHmmss")
            WriteLine(Fn, UpDateDtTm)
        Else
            WriteLine(Fn, UpDateDtTmOld)
        End If

        For cnt = 0 To 15
            WriteLine(Fn, PFNM(cnt))
        Next

        For cnt = 0 To 15
            WriteLine(Fn, MFNM(cnt))
        Next

        For cnt = 0 To 15
            WriteLine(Fn, TalkTxt(cnt))
            WriteLine(Fn, VoiceFNM(cnt))
        Next

        For cnt = 0 To 31
            WriteLine(Fn, KaoTxt(cnt))
        Next

        WriteLine(Fn, TalkFontName)
        WriteLine(Fn, TalkFontSize)
        WriteLine(Fn, TalkFontCol)
        WriteLine(Fn, TalkFontBold)
        WriteLine(Fn, TalkFontItalic)
        WriteLine(Fn, TalkTM)
        WriteLine(Fn, TalkHyo1)
        WriteLine(Fn, TalkHyo2)
        WriteLine(Fn, TalkSyu)
        WriteLine(Fn, KaoFontName)
        WriteLine(Fn, KaoFontSize)
        WriteLine(Fn, KaoFontCol)
        WriteLine(Fn, KaoFontBold)
        WriteLine(Fn, KaoFontItalic)
        WriteLine(Fn, KaoTM)
        WriteLine(Fn, KaoHyo1)
        WriteLine(Fn, ManTM)
        WriteLine(Fn, ManHyo1)
        WriteLine(Fn, ChaHyo1)
        WriteLine(Fn, ReadTime)

        For cnt = 0 To 5
            WriteLine(Fn, BaseCol(cnt))
        Next

        WriteLine(Fn, SndVol1)
        WriteLine(Fn, SndVol2)
        WriteLine(Fn, SndVol3)
        WriteLine(Fn, PCSndVol1)
        WriteLine(Fn, PCSndVol2)
        WriteLine(Fn, PCSndVol3)
        WriteLine(Fn, PCSndSpeed1)
        WriteLine(Fn, PCSndSpeed2)
        WriteLine(Fn, PCSndSpeed3)
        WriteLine(Fn, SndVolUse)
        WriteLine(Fn, PCSndVolUse)
        WriteLine(Fn, PCSndSpeedUse)

        FileClose(Fn)
        DataSetNew = True
        Exit Sub

ER:
        ERRR = MsgBox("データが不正です！(HONIDATA-WRITE)" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "エラー")
        FileClose(Fn)
        ' HoniDataInit saves through here again: when that save fails too, the reset is not repeated.
        If Resetting Then Exit Sub
        Resetting = True
        ERRR = MsgBox("設定データを初期設定に戻します。", MsgBoxStyle.Exclamation, "ほにまる")
        HoniDataInit()
        Resetting = False

    End Sub

    ''' <summary>
    ''' Splits a 12-character yyMMddHHmmss stamp into display form, so "123456789012" becomes
    ''' "12/34/56 78:90:12". Input of any other length, including an empty string, is returned
    ''' unchanged; the characters are not checked.
    ''' </summary>
    Public Function TmDtHyo(ByVal D1 As String) As String
        Dim BUF As String
        Dim BUF1 As String
        Dim BUF2 As String

        TmDtHyo = ""

        If Len(D1) <> 12 Then
            TmDtHyo = D1
            Exit Function
        End If

        BUF1 = Left(D1, 2) & "/" & Mid(D1, 3, 2) & "/" & Mid(D1, 5, 2)
        BUF2 = Mid(D1, 7, 2) & ":" & Mid(D1, 9, 2) & ":" & Mid(D1, 11, 2)

        BUF = BUF1 & " " & BUF2

        TmDtHyo = BUF

    End Function

    ''' <summary>
    ''' Does the same for a 6-character date: "123456" becomes "12/34/56", and other lengths pass
    ''' through unchanged.
    ''' </summary>
    Public Function DtDTHyo(ByVal d1 As String) As String
        Dim BUF As String
        Dim BUF1 As String

        DtDTHyo = ""

        If Len(d1) <> 6 Then
            DtDTHyo = d1
            Exit Function
        End If

        BUF1 = Left(d1, 2) & "/" & Mid(d1, 3, 2) & "/" & Mid(d1, 5, 2)

        BUF = BUF1

        DtDTHyo = BUF

    End Function



    ''' <summary>
    ''' Writes a shortcut file on the current user's desktop through the WSH COM object, pointing at
    ''' mitevik.exe in the application folder and bound to Ctrl+Alt+Shift+F12. There is no error
    ''' handler, so a COM or file failure goes to the caller before the COM objects are released and
    ''' before the message appears.
    ''' </summary>
    Public Sub MK_shortcut()

        Dim SCName As String
        Dim APPPT3 As String
        Dim cnt As Short
        '----------------------------------------
        SCName = System.IO.Path.Combine(
                                    Environment.GetFolderPath(
                                    Environment.SpecialFolder.DesktopDirectory),
                                    "ほにまる操り.lnk")

        APPPT3 = My.Application.Info.DirectoryPath & "\mitevik.exe"

        Dim sh = New WshShell()
        Dim shortcut As IWshShortcut
        shortcut = sh.CreateShortcut(SCName)

        shortcut.TargetPath = APPPT3
        shortcut.Arguments = ""
        shortcut.WorkingDirectory = Application.StartupPath
        shortcut.Hotkey = "Ctrl+Alt+Shift+F12"
        shortcut.WindowStyle = IWshRuntimeLibrary.WshWindowStyle.WshNormalFocus
        shortcut.Description = "テストのアプリケーション"
        ' ",0" selects the first icon in the running executable. The target is mitevik.exe in the
        ' application folder.
        shortcut.IconLocation = Application.ExecutablePath & ",0"
        shortcut.Save()

        ' Releases both COM objects now rather than waiting for garbage collection.
        If System.Runtime.InteropServices.Marshal.IsComObject(shortcut) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shortcut)
        If System.Runtime.InteropServices.Marshal.IsComObject(sh) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(sh)

        cnt = MsgBox("ほにまる(操り)のショートカットアイコンをデスクトップに作成しました。", MsgBoxStyle.Information, "処理")
        Exit Sub

    End Sub

    ''' <summary>
    ''' GetIndex finds sender in objCtrl by reference identity and returns its position. When sender
    ''' is absent, the For loop ends with i one past UBound, so the result equals the array length:
    ''' 3 for a three-element array and 0 for an empty one. Callers must test for that value rather
    ''' than a negative one.
    ''' </summary>
    Class CtrlArr

        Public Shared Function GetIndex(ByVal sender As Object, ByVal objCtrl() As Object) As Integer
            Dim i As Integer

            For i = 0 To UBound(objCtrl)
                If sender Is objCtrl(i) Then Return i
            Next

            Return i
        End Function
    End Class

End Module
