' Holds the program's shared state in module-level fields, with helpers that load and save it.
' Settings live in KANKYOU.REC in the application folder: KanriRead loads them, KanriSet writes
' the same fields in the same order, and KanriInit restores defaults and then saves through
' KanriSet. A read or write failure falls back to KanriInit. DLDataRead fills the 16 slot arrays
' and 32 face texts from DLDATA.DAT, then loads each flagged slot's image through CreateImage. The
' remaining helpers wait without freezing the UI, format digit strings as dates and times, find a
' control's index in an array, and create a desktop shortcut.
Imports System.IO
Imports IWshRuntimeLibrary
Imports System.Runtime.InteropServices

Module maru_s_main

    Declare Function GetSystemMetrics Lib "user32" Alias "GetSystemMetrics" (ByVal nIndex As Integer) As Integer
    Declare Function timeGetTime Lib "winmm.dll" Alias "timeGetTime" () As UInteger
    ''' <summary>
    ''' Used only by TMwaitMM: nStart and nEnd hold its timer readings, and FcEnd, when True, stops
    ''' any wait early.
    ''' </summary>
    Dim nStart As Long, nEnd As Long, FcEnd As Boolean

    Public ScreenWidth As Short, ScreenHeight As Short

    Public RLuser As Boolean
    Public NowVersion As Short
    Public Netuse As Boolean
    Public VoiceDoFlg As Boolean
    Public GamSetFlg As Integer

    ''' <summary>
    ''' These four values are stored in KANKYOU.REC next to the user code and the other settings.
    ''' </summary>
    Public ipadd1 As Short, ipadd2 As Short, ipadd3 As Short, ipadd4 As Short
    Public UserCode As String, Dbkubun As String, ReadTime As Byte
    Public kaijokey1 As Boolean, kaijokey2 As String
    Public FirstLoad As Boolean
    Public ConnectMojiA As String, ConnectMojiB As String
    Public VoiceNo As Integer, UpLoadTM As String
    Public DnLoadCnt As Integer, HoniCnt As Integer
    Public DownloadTimestamp As String
    ''' <summary>
    ''' Slots 0 to 15 are filled by DLDataRead, and a slot is Nothing when its flag is not 1.
    ''' </summary>
    Public PPIC(15) As Image, MPIC(15) As Image
    ''' <summary>
    ''' PPKAK and MPKAK hold the file extensions used to build each slot's image file name, and a
    ''' flag value of 1 means that slot's image file is loaded.
    ''' </summary>
    Public PPKAK(15) As String, MPKAK(15) As String, PersonFlags(15) As Short, MarkerFlags(15) As Short, VoiceFlags(15) As Short
    Public TalkTxt(15) As String, KaoTxt(31) As String

    Public HyoImg As Image, HyoImgNo As Integer

    Public MainXX As Short, MainYY As Short, MainWidth As Short, MainHeight As Short
    Public ManLeft As Short, ManTop As Short, ManWidth As Short, ManHeight As Short, ManZoom As Short
    Public ManDisplayTime As Byte, ManHyoMode As Byte, ManImg As Image
    Public TalkXX As Short, TalkYY As Short, TalkWidth As Short, TalkHeight As Short
    Public TalkTM As Byte, TalkHyo1 As Byte, TalkHyo2 As Byte, TalkType As Byte, TalkT As String
    Public FaceLeft As Short, FaceTop As Short, KaoWidth As Short, KaoHeight As Short
    Public FaceTime As Byte, FaceHyoMode As Byte, FaceText As String
    Public TalkFontItalic As Byte, TalkFontBold As Byte, TalkFontName As String, TalkFontSize As Short, TalkFontCol As Integer
    Public KaoFontItalic As Byte, KaoFontBold As Byte, KaoFontName As String, KaoFontSize As Short, KaoFontCol As Integer
    Public DownLoadFlg As Boolean, ReLoadFlg As Boolean

    Public Class CtrlArr
        ''' <summary>
        ''' Finds sender by reference, not by equality. When sender is not in objCtrl, the loop runs
        ''' to the end and the result is MaxIndex + 1, which is the array length.
        ''' </summary>
        Public Shared Function GetIndex(ByVal sender As Object, ByVal objCtrl() As Object) As Integer
            ' 最大の添え字を取得する
            Dim MaxIndex As Integer = UBound(objCtrl)
            ' 添え字を先頭から調べる
            Dim i As Integer
            For i = 0 To MaxIndex
                If sender Is objCtrl(i) Then
                    Return i
                End If
            Next i

            Return i
        End Function
    End Class

    ''' <summary>
    ''' Polls timeGetTime until more than NM milliseconds have passed or FcEnd is set, so every exit
    ''' returns True. DoEvents keeps the UI responsive during the wait but can run other event
    ''' handlers inside it.
    ''' </summary>
    Public Function TMwaitMM(ByVal NM As Long) As Boolean
        TMwaitMM = False
        nStart = timeGetTime()
        Do
            nEnd = timeGetTime()
            ' Converting both readings to Double before subtracting keeps the unsigned timer
            ' values from being combined directly.
            If (CDbl(nEnd) - CDbl(nStart)) > NM Then
                TMwaitMM = True
                Exit Do
            End If
            If FcEnd Then
                TMwaitMM = True
                Exit Do
            End If
            Application.DoEvents()
        Loop

    End Function


    Public Sub KanriRead()
        Dim FN As String, FNO As Integer, ermes As Short
        FNO = FreeFile()
        On Error GoTo ERROR_RTN
        FN = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        ' Closing the number first clears any leftover open file on it. It has no effect when the
        ' number is already free.
        FileClose(FNO)

        FileOpen(FNO, FN, OpenMode.Input)
        ' The fields must be read in exactly the order KanriSet writes them. A reordering or a
        ' missing field sends control to ERROR_RTN.
        Input(FNO, DnLoadCnt)
        Input(FNO, ipadd1) : Input(FNO, ipadd2) : Input(FNO, ipadd3) : Input(FNO, ipadd4)
        Input(FNO, UserCode) : Input(FNO, Dbkubun) : Input(FNO, ReadTime)
        Input(FNO, kaijokey1) : Input(FNO, kaijokey2)
        Input(FNO, FirstLoad)
        FileClose(FNO)
        Exit Sub

ERROR_RTN:
        ermes = MsgBox("データが不正です！(KANRIREAD)" & vbCrLf & Err.Description, vbCritical + vbOKOnly, "エラー")
        FileClose(FNO)
        ermes = MsgBox("環境設定データを初期設定に戻します。", vbExclamation + vbOKOnly, "ほにまる")
        ' KanriInit overwrites the bad file with defaults, so the next KanriRead succeeds.
        Call KanriInit()
    End Sub
    Public Sub KanriInit()
        Dim i As Integer, ermes As Long
        DnLoadCnt = 0
        ipadd1 = 203 : ipadd2 = 0 : ipadd3 = 113 : ipadd4 = 115
        UserCode = "startuser" : Dbkubun = "01" : ReadTime = 5
        kaijokey1 = True : kaijokey2 = "無"
        FirstLoad = True
        ' Also clears the download flags and texts. These are not stored in KANKYOU.REC, so a
        ' reset leaves them empty in memory until DLDataRead runs again.
        For i = 0 To 15
            PersonFlags(i) = 0 : MarkerFlags(i) = 0 : VoiceFlags(i) = 0
            TalkTxt(i) = ""
        Next
        For i = 0 To 31
            KaoTxt(i) = ""
        Next
        Call KanriSet()
        ermes = MsgBox("環境設定データを初期設定にしました！", vbOKOnly + vbInformation, "環境設定の初期化")
    End Sub
    Public Sub KanriSet()
        Dim FN As String, FNO As Integer, ermes As Short
        Static Resetting As Boolean
        FNO = FreeFile()
        On Error GoTo ERROR_RTN
        FN = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        FileClose(FNO)

        FileOpen(FNO, FN, OpenMode.Output)
        ' WriteLine writes quoted strings and typed literals, which Input in KanriRead parses back
        ' into the same fields.
        WriteLine(FNO, DnLoadCnt)
        WriteLine(FNO, ipadd1) : WriteLine(FNO, ipadd2) : WriteLine(FNO, ipadd3) : WriteLine(FNO, ipadd4)
        WriteLine(FNO, UserCode) : WriteLine(FNO, Dbkubun) : WriteLine(FNO, ReadTime)
        WriteLine(FNO, kaijokey1) : WriteLine(FNO, kaijokey2)
        WriteLine(FNO, FirstLoad)
        FileClose(FNO)
        Exit Sub

ERROR_RTN:
        ermes = MsgBox("データが不正です！(KANRISET)" & vbCrLf & Err.Description, vbCritical + vbOKOnly, "エラー")
        FileClose(FNO)
        ' KanriInit saves through here again: when that save fails too, the reset is not repeated.
        If Resetting Then Exit Sub
        Resetting = True
        ermes = MsgBox("環境設定データを初期設定に戻します。", vbExclamation + vbOKOnly, "ほにまる")
        Call KanriInit()
        Resetting = False
    End Sub
    ''' <summary>
    ''' Only a 12-character value is split. For example, "123456789012" becomes "12/34/56 78:90:12".
    ''' Any other length, including an empty string, is returned unchanged.
    ''' </summary>
    Public Function FormatDateTimeDisplay(ByVal D1 As String) As String
        Dim s1 As String, s2 As String
        FormatDateTimeDisplay = ""
        If Len(D1) <> 12 Then
            FormatDateTimeDisplay = D1
        Else
            s1 = Left(D1, 2) & "/" & Mid(D1, 3, 2) & "/" & Mid(D1, 5, 2)
            s2 = Mid(D1, 7, 2) & ":" & Mid(D1, 9, 2) & ":" & Mid(D1, 11, 2)
            FormatDateTimeDisplay = s1 & " " & s2
        End If
    End Function
    Public Sub DLDataRead()
        Dim FN As String, FNO As Integer, ermes As Short
        Dim i As Integer, FN2 As String
        FNO = FreeFile()
        On Error GoTo ERROR_RTN
        FN = My.Application.Info.DirectoryPath & "\DLDATA.DAT"
        FileClose(FNO)

        FileOpen(FNO, FN, OpenMode.Input)

        ' The file holds 16 records of five fields each, then 16 talk texts, then 32 face texts.
        ' It has to be read in that order.
        For i = 0 To 15
            Input(FNO, PersonFlags(i))
            Input(FNO, MarkerFlags(i))
            Input(FNO, VoiceFlags(i))
            Input(FNO, PPKAK(i))
            Input(FNO, MPKAK(i))
        Next
        For i = 0 To 15
            Input(FNO, TalkTxt(i))
        Next
        For i = 0 To 31
            Input(FNO, KaoTxt(i))
        Next

        FileClose(FNO)
        For i = 0 To 15
            If PersonFlags(i) = 1 Then
                ' Right("00" & i, 2) pads the slot to two digits: 7 gives "007", which becomes
                ' "07", and 12 gives "0012", which becomes "12". Slot 7 with extension "png"
                ' therefore loads c07.png.
                FN2 = My.Application.Info.DirectoryPath & "\c" & Right("00" & i, 2) & "." & PPKAK(i)
                ' A missing image file also jumps to ERROR_RTN. The slots loaded before it keep
                ' their new images, and the later slots keep whatever they held before.
                PPIC(i) = CreateImage(FN2)
            Else
                PPIC(i) = Nothing
            End If
            If MarkerFlags(i) = 1 Then
                FN2 = My.Application.Info.DirectoryPath & "\m" & Right("00" & i, 2) & "." & MPKAK(i)
                MPIC(i) = CreateImage(FN2)
            Else
                MPIC(i) = Nothing
            End If
        Next

        Exit Sub

ERROR_RTN:
        ermes = MsgBox("データが不正です！(DLDATA-READ)" & vbCrLf & Err.Description, vbCritical + vbOKOnly, "エラー")
        FileClose(FNO)
    End Sub
    ''' <summary>
    ''' Only a 6-character value is split, so "123456" becomes "12/34/56". Other lengths are
    ''' returned as given.
    ''' </summary>
    Public Function FormatDateDisplay(ByVal d1 As String) As String
        FormatDateDisplay = ""
        If Len(d1) <> 6 Then
            FormatDateDisplay = d1
        Else
            FormatDateDisplay = Left(d1, 2) & "/" & Mid(d1, 3, 2) & "/" & Mid(d1, 5, 2)
        End If
    End Function

    ''' <summary>
    ''' Because the result is an independent copy, the file is not kept open after the method
    ''' returns.
    ''' </summary>
    Public Function CreateImage(ByVal filename As String) As Image

        ' A missing or unreadable file throws here. Callers using On Error handle it in their own
        ' handler. The image is copied, as one read from a stream needs the stream as long as it is used.
        Using fs As New FileStream(filename,
            FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs)
            CreateImage = New Bitmap(img)
        End Using

    End Function

    Public Sub MK_shortcut()

        'ホニマルのショートカットアイコン作成をする
        Dim ermes As Short, TargetExe As String
        Dim ENVPATH As String

        'ショートカットの作成先
        ENVPATH = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "ほにまる操られ.lnk")
        ' Points at a fixed executable name in the application folder rather than at
        ' Application.ExecutablePath, which is used only for the icon.
        TargetExe = My.Application.Info.DirectoryPath & "\cyvaren.exe"

        ' 新しいショートカットを作成する
        Dim wsh As New IWshRuntimeLibrary.WshShell
        Dim lnk As IWshRuntimeLibrary.IWshShortcut
        ' CreateShortcut only prepares the shortcut object. Nothing is written to disk until Save
        ' is called.
        lnk = CType(wsh.CreateShortcut(ENVPATH), IWshRuntimeLibrary.IWshShortcut)
        'ターゲットを指定する
        lnk.TargetPath = TargetExe
        lnk.Arguments = ""
        '作業フォルダを指定する
        lnk.WorkingDirectory = Application.StartupPath
        'ショートカットキーを指定する (Ctrl+Alt+Shift+F12とする)
        lnk.Hotkey = "Ctrl+Alt+Shift+F12"
        '実行ウィンドウのスタイルを指定する (通常のウィンドウ)
        lnk.WindowStyle = WshWindowStyle.WshNormalFocus 'デフォルト
        'コメントを指定する
        lnk.Description = "テストのアプリケーション"
        'アイコンファイルとインデックスを指定する
        lnk.IconLocation = Application.ExecutablePath & ",0"
        'ショートカットを作成する
        lnk.Save()
        'あとかたずけ
        If System.Runtime.InteropServices.Marshal.IsComObject(lnk) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(lnk)
        ' Releasing both COM objects explicitly frees the WSH references right away instead of
        ' waiting for garbage collection.
        If System.Runtime.InteropServices.Marshal.IsComObject(wsh) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(wsh)
        ermes = MsgBox("ほにまる(操られ)のショートカットアイコンをデスクトップに作成しました。", vbInformation + vbOKOnly, "処理結果")

    End Sub

End Module
