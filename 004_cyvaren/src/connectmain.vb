' Builds SQL Server connection strings and uses them to exchange user data with a server.
' ConnectSet must run first: every method except ServerDataUpdate reads ConnectMojiA (the ID
' catalog) or ConnectMojiB (the per-user data catalog). UserIdCheck sets Dbkubun from the ID
' catalog, and ConnectMojiB only picks up that value on the next ConnectSet call. DownLoadData
' pulls the usergam rows into global arrays, decodes the images, saves blobs as files in the
' application folder, and then calls DLDataSet to write an index file. VersionCheck and
' ReadSvData1 read single-row settings into globals.
Imports System.Data.SqlClient
Module connectmain
    ''' <summary>
    ''' Byte buffer that DownLoadData reuses for each row's gdata blob before passing it to the
    ''' image and file routines.
    ''' </summary>
    Private PFDataX As Byte()

    ''' <summary>
    ''' Fills ConnectMojiA and ConnectMojiB from the four IP octets and Dbkubun. Both strings share
    ''' the same server and login and differ only in Initial Catalog.
    ''' </summary>
    Public Sub ConnectSet()

        Dim kumi As String
        Dim server_ba As String
        ' All four octets at 255 select a fixed named instance instead of an address-based one.
        If ipadd1 = 255 And ipadd2 = 255 And ipadd3 = 255 And ipadd4 = 255 Then
            server_ba = "dbserver.example\SQLEXPRESS"
        Else
            ' The address form names the SQLEXPRESS instance and appends port 1433 after a comma.
            server_ba = CStr(ipadd1) + "." + CStr(ipadd2) + "." + CStr(ipadd3) + "." + CStr(ipadd4) + "\" + "SQLEXPRESS" + ",1433"
        End If

        kumi = ""                                     'ユーザーデーター用
        kumi = "Server=" + server_ba + ";"
        kumi = kumi + "User ID=appuser;"
        kumi = kumi + "Password=<password>;"
        kumi = kumi + "Initial Catalog=giveid"     'IDデータベース名は
        ' ConnectMojiA always uses the giveid catalog, whatever Dbkubun holds.
        ConnectMojiA = kumi


        kumi = ""                                     'データー用
        kumi = "Server=" + server_ba + ";"
        kumi = kumi + "User ID=appuser;"
        kumi = kumi + "Password=<password>;"
        ' The catalog name is "givedat" followed by Dbkubun, so Dbkubun "3" gives givedat3.
        ' Dbkubun must therefore be set before this call.
        kumi = kumi + "Initial Catalog=givedat" + Dbkubun     'IDデータベース名は givedatBA1です。
        ConnectMojiB = kumi

    End Sub
    ''' <summary>
    ''' Looks up ID5 in userdata through ConnectMojiA and returns True only when a row exists. Any
    ''' runtime error jumps to label 10, shows a network message and returns False. n1 = 1 also
    ''' shows a success box, and any other value keeps success silent.
    ''' </summary>
    Public Function UserIdCheck(ID5 As String, n1 As Byte) As Boolean
        UserIdCheck = False
        On Error GoTo 10
        Dim L0 As Long, KouzaNo As String, serverT As String, T1 As String, T2 As String
        Dim bb As Byte

        '----------(ＩＤデーターのＩＤ確認）
        Dim conMain As New System.Data.SqlClient.SqlConnection
        KouzaNo = ID5
        Dim sqlStr As String = "SELECT dbno,uselimit,guestcheck FROM userdata WHERE userid=@userid"
        conMain.ConnectionString = ConnectMojiA
        Dim cMD As New SqlCommand(sqlStr, conMain)
        cMD.Parameters.AddWithValue("@userid", KouzaNo)
        Dim DA As New SqlDataAdapter(cMD)
        Dim ds As New DataSet
        ' Fill opens and closes the connection itself, so no explicit Open is needed here.
        DA.Fill(ds)

        ' With no matching row, it reports the server and ID and leaves the result False.
        If ds.Tables(0).Rows.Count < 1 Then
            serverT = "サーバー[" + CStr(ipadd1) + "." + CStr(ipadd2) + "." + CStr(ipadd3) + "." + CStr(ipadd4) + "]に接続できました。"
                T1 = "設定されていないIDです。"
                T2 = "ID:[ " & KouzaNo & " ]"
            L0 = MsgBox(serverT + vbCrLf + T1 + vbCrLf + T2, vbInformation, "未設定のID")
        Else
            ' guestcheck must parse as a Byte from 0 to 255. Anything else raises an error and
            ' goes to the handler.
            bb = CByte(ds.Tables(0).Rows(0).Item("guestcheck").ToString()) 'userdata
            ' Dbkubun is updated as a global side effect even when no message is shown. ConnectSet
            ' must be called again for ConnectMojiB to use it.
            Dbkubun = ds.Tables(0).Rows(0).Item("dbno").ToString() 'userdata
            serverT = "サーバー[" + CStr(ipadd1) + "." + CStr(ipadd2) + "." + CStr(ipadd3) + "." + CStr(ipadd4) + "]に"
            T2 = "ID:[ " & KouzaNo & " ]"
            If n1 = 1 Then
                ' A guestcheck of 1 is reported as a trial user, and every other value as a
                ' regular user.
                If bb = 1 Then
                    T1 = "試用版ユーザーとして接続できました。"
                Else
                    T1 = "正規ユーザーとして接続できました。"
                End If
                L0 = MsgBox(serverT + vbCrLf + T1 + vbCrLf + T2 + "　DBNO:[" + Dbkubun + "]", vbInformation, "通信結果")
            End If
            UserIdCheck = True
        End If
        conMain.Close()
        conMain.Dispose()
        Exit Function

10:
        L0 = MsgBox("通信ができない、又はＩＤが正しくありません。", vbExclamation + vbOKOnly, "NetWorkErr")

    End Function
    ''' <summary>
    ''' Sets syoricmd to 0 for one fixed user ID in the givepksg catalog. It uses its own connection
    ''' string rather than ConnectMojiA or ConnectMojiB. There is no error handler, so exceptions
    ''' reach the caller, and True is returned only after the statement has run.
    ''' </summary>
    Public Function ServerDataUpdate(IP5 As String, uu3 As Short, dd3 As String, ll3 As Short, rr3 As Short) As Boolean
        ServerDataUpdate = False
        Dim ID3 As String = "sampleuser"   'ＩＤコード
        Dim qq3 As Long, Key3 As String, SQL_Str As String = Nothing, SQL_StrA As String = Nothing
        Dim L0 As Long, kubun As String, server_ba As String = Nothing, throw2 As String
        Dim kumi As String

        Randomize()
        qq3 = CLng(Fix(100000 * Rnd()))

        server_ba = "dbserver.example\SQLEXPRESS"
        Dim User_ba As String = "appuser"
        Dim pass_ba As String = "<password>"

        '-----------------------------------
        kumi = ""                                     'データー用
        kumi = "Server=" + server_ba + ";"
        kumi = kumi + "User ID=" + User_ba + ";"
        kumi = kumi + "Password=" + pass_ba + ";"
        kumi = kumi + "Initial Catalog=givepksg"
        kubun = kumi
        '--------------------------------------------------

        SQL_Str = "UPDATE userdata SET syoricmd=0"

        SQL_StrA = " WHERE userid='" & ID3 & "'"

        throw2 = SQL_Str + SQL_StrA

        Dim conMain As New System.Data.SqlClient.SqlConnection
        conMain.ConnectionString = kubun
        Dim cMD As New SqlCommand(throw2, conMain)
        Dim DA As New SqlDataAdapter(cMD)
        Dim ds As New DataSet
        ' Fill runs the UPDATE. Because the statement returns no result set, the dataset stays
        ' empty.
        DA.Fill(ds)

        conMain.Close()
        conMain.Dispose()

        ServerDataUpdate = True

    End Function
    ''' <summary>
    ''' Reads cmdno and uploadtm for UserCode from usersg through ConnectMojiB. It stores uploadtm
    ''' in UpLoadTM and returns cmdno. When there is no row or any error occurs, it returns 0.
    ''' </summary>
    Public Function ServerCmdRead() As Short
        On Error GoTo 10
        Dim L0 As Long, nn3 As Short
        'QQNOに命令及びオバレイデーターがある

        Dim conMain As New System.Data.SqlClient.SqlConnection
        Dim SQL_StrA As String = "SELECT cmdno,uploadtm FROM usersg WHERE userid=@userid"
        conMain.ConnectionString = ConnectMojiB
        Dim cMD As New SqlCommand(SQL_StrA, conMain)
        cMD.Parameters.AddWithValue("@userid", UserCode)
        Dim DA As New SqlDataAdapter(cMD)
        Dim ds As New DataSet
        DA.Fill(ds)

        If ds.Tables(0).Rows.Count < 1 Then
            L0 = MsgBox("通信ERRまたはIDの不正", vbInformation + vbOKOnly, "エラー")
            GoTo 10
        End If
        UpLoadTM = ds.Tables(0).Rows(0).Item("uploadtm").ToString()
        ' A null cmdno, or one outside the Short range, raises an error, and the handler then
        ' returns 0.
        nn3 = CShort(ds.Tables(0).Rows(0).Item("cmdno"))

        conMain.Close()
        ServerCmdRead = nn3
        conMain.Dispose()
        Exit Function
10:
        ServerCmdRead = 0


    End Function
    ''' <summary>
    ''' Writes NM into cmdno for UserCode and returns True on success. On error it shows a message
    ''' and returns the default False. NM is a Short, so the concatenated text holds only digits and
    ''' an optional minus sign.
    ''' </summary>
    Public Function ServerCmdOk(ByVal NM As Short) As Boolean
        'QQNOに命令受け取りを書き込み
        On Error GoTo 10
        Dim L0 As Long

        Dim sql2 As String = "UPDATE usersg Set cmdno=" & NM.ToString & " WHERE userid = @userid"

        Using con2 As New SqlConnection(ConnectMojiB)
            Dim com2 As New SqlCommand(sql2, con2)
            com2.Parameters.AddWithValue("@userid", UserCode)
            ' ExecuteNonQuery, unlike Fill, needs the connection already open.
            con2.Open()
            com2.ExecuteNonQuery()
        End Using
        Return True

10:
        L0 = MsgBox("通信が途切れました。(Write-Cmd)", vbExclamation + vbOKOnly, "NetWork Err")

    End Function
    ''' <summary>
    ''' Loads every usergam row with gnumber &gt;= 101 for UserCode and reads them by position. Rows
    ''' 0-15 are person parts, 16-31 markers, 32-47 voices and 48-79 face texts, so at least 80 rows
    ''' are needed. Fewer rows raise an index error, and control goes to label 10.
    ''' </summary>
    Public Sub DownLoadData()
        Dim conMain As New System.Data.SqlClient.SqlConnection
        On Error GoTo 10
        Dim II As Integer, L0 As Long

        ' SQLでデータを呼び出す
        Dim SQL_StrD As String = "SELECT gtext,guse,gdata,gtype FROM usergam WHERE userid=@userid and gnumber>=101"
        conMain.ConnectionString = ConnectMojiB
        Dim cMDD As New SqlCommand(SQL_StrD, conMain)
        cMDD.Parameters.AddWithValue("@userid", UserCode)
        Dim DAD As New SqlDataAdapter(cMDD)
        Dim ds2 As New DataSet
        DAD.Fill(ds2)

        If ds2.Tables(0).Rows.Count < 1 Then
            L0 = MsgBox("通信ERRまたはIDの不正", vbInformation + vbOKOnly, "エラー")
        Else
            ' The gtext of row 0 also becomes UpLoadTM.
            UpLoadTM = ds2.Tables(0).Rows(0).Item("gtext").ToString()
        End If

        For II = 0 To 15
            ' A guse of 1 marks a slot as used. Only used slots have their blob decoded and saved.
            PersonFlags(II) = CShort(ds2.Tables(0).Rows(II).Item("guse").ToString())
            If PersonFlags(II) = 1 Then
                PFDataX = ds2.Tables(0).Rows(II).Item("gdata")
                PPKAK(II) = ds2.Tables(0).Rows(II).Item("gtype").ToString()
                ' The return values are discarded. The image lands in PPIC and the raw bytes in
                ' c##.(gtype).
                Dim W1 As Boolean = s_SetPicFromDB1(PFDataX, II)  'ＧＤＩＣデーター
                W1 = GazouDataSave1(PFDataX, PPKAK(II), II)  'c##.(gtype) をDLDataRead用に保存
            End If
        Next

        For II = 16 To 31
            ' Marker slots are offset by 16, so row 20 fills slot 4 and file m04.
            MarkerFlags(II - 16) = CShort(ds2.Tables(0).Rows(II).Item("guse").ToString())
            If MarkerFlags(II - 16) = 1 Then
                PFDataX = ds2.Tables(0).Rows(II).Item("gdata")
                MPKAK(II - 16) = ds2.Tables(0).Rows(II).Item("gtype").ToString()
                Dim W1 As Boolean = s_SetPicFromDB2(PFDataX, II - 16)  'ＧＭＩＣデーター
                W1 = GazouDataSave2(PFDataX, MPKAK(II - 16), II - 16)  'm##.(gtype) をDLDataRead用に保存
            End If
        Next
        For II = 32 To 47
            ' Talk text is stored for every slot, but a voice file is written only when guse is 1.
            TalkTxt(II - 32) = ds2.Tables(0).Rows(II).Item("gtext").ToString()
            VoiceFlags(II - 32) = CShort(ds2.Tables(0).Rows(II).Item("guse").ToString())
            If VoiceFlags(II - 32) = 1 Then
                PFDataX = ds2.Tables(0).Rows(II).Item("gdata")
                Dim W1 As Boolean = WavDataSave(PFDataX, CByte(II - 32))  'ＷＡＶデーター
            End If
        Next
        ' Rows 48 to 79 give the 32 face texts, where row 48 maps to index 0.
        For II = 48 To 79
            KaoTxt(II - 48) = ds2.Tables(0).Rows(II).Item("gtext").ToString()
        Next


        conMain.Close()
        conMain.Dispose()

        ' Runs only if every row above was processed without error.
        DLDataSet()     'DLDATA.DATに書き込みを行う

        Exit Sub
10:
        L0 = MsgBox("IDが不正または通信ができません。", vbExclamation + vbOKOnly, "NetWorkErr")
    End Sub
    ''' <summary>
    ''' Decodes the bytes with ImageConverter into PPIC(i), or clears the slot for Nothing. A decode
    ''' failure throws to the caller's handler, and any completed call returns True.
    ''' </summary>
    Private Function s_SetPicFromDB1(ByVal getbyte() As Byte, ByVal i As Integer) As Boolean
        If Not IsNothing(getbyte) Then
            Dim PicX As New ImageConverter
            Dim sx As Image = DirectCast(PicX.ConvertFrom(getbyte), Image)
            PPIC(i) = sx
        Else
            PPIC(i) = Nothing
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same as s_SetPicFromDB1, but it fills MPIC.
    ''' </summary>
    Private Function s_SetPicFromDB2(ByVal getbyte() As Byte, ByVal i As Integer) As Boolean
        If Not IsNothing(getbyte) Then
            Dim PicX As New ImageConverter
            Dim sx As Image = DirectCast(PicX.ConvertFrom(getbyte), Image)
            MPIC(i) = sx

        Else
            MPIC(i) = Nothing
        End If
        Return True
    End Function
    Private Function GazouDataSave1(ByVal getbyte() As Byte, ByVal d1 As String, ByVal i As Integer) As Boolean
        Dim T1 As String, T2 As Integer
        ' Right pads the index to two digits: i = 7 with d1 "png" gives c07.png, and i = 12 gives
        ' "0012", trimmed to "12".
        T1 = My.Application.Info.DirectoryPath + "\" + "c" + Right("00" + CStr(i), 2) + "." + d1
        ' Binary mode writes over the old file without shortening it, so the old one goes first.
        IO.File.Delete(T1)
        T2 = FreeFile()
        FileOpen(T2, T1, OpenMode.Binary)
        FilePut(T2, getbyte)
        FileClose(T2)
        Return True
    End Function
    Private Function GazouDataSave2(ByVal getbyte() As Byte, ByVal d1 As String, ByVal i As Integer) As Boolean
        Dim T1 As String, T2 As Integer
        ' Uses the same naming scheme with an "m" prefix, so i = 4 with "bmp" gives m04.bmp.
        T1 = My.Application.Info.DirectoryPath + "\" + "m" + Right("00" + CStr(i), 2) + "." + d1
        IO.File.Delete(T1)
        T2 = FreeFile()
        FileOpen(T2, T1, OpenMode.Binary)
        FilePut(T2, getbyte)
        FileClose(T2)
        Return True
    End Function
    Private Function WavDataSave(getbyte() As Byte, N1 As Byte) As Boolean
        Dim T1 As String, T2 As Integer
        ' N1 = 3 gives voice03.wav in the application folder.
        T1 = My.Application.Info.DirectoryPath + "\" + "voice" + Right("00" + CStr(N1), 2) + ".wav"
        IO.File.Delete(T1)
        T2 = FreeFile()
        FileOpen(T2, T1, OpenMode.Binary)
        FilePut(T2, getbyte)
        FileClose(T2)
        Return True
    End Function
    ''' <summary>
    ''' Rewrites DLDATA.DAT in Output mode. It writes 16 groups of five lines (person flag, marker
    ''' flag, voice flag, person type, marker type), then 16 talk lines, then 32 face lines, for 128
    ''' lines in all. Any reader must use the same order. On error it shows Err.Description and
    ''' closes the file.
    ''' </summary>
    Public Sub DLDataSet()
        On Error GoTo 10
        Dim L0 As Long, S1 As Integer, II As Integer

        'DLDATA.DAT
        S1 = FreeFile()
        Dim D1 = My.Application.Info.DirectoryPath + "\" + "DLDATA" + ".DAT"
        FileClose(S1)
        FileOpen(S1, D1, OpenMode.Output)
        For II = 0 To 15            'パーツ 0-15
            ' WriteLine puts strings in quotes and leaves numbers unquoted, so flags and texts
            ' keep their types for a matching Input read.
            WriteLine(S1, PersonFlags(II))
            WriteLine(S1, MarkerFlags(II))
            WriteLine(S1, VoiceFlags(II))
            WriteLine(S1, PPKAK(II))
            WriteLine(S1, MPKAK(II))
        Next
        For II = 0 To 15            'TALK
            WriteLine(S1, TalkTxt(II))
        Next
        For II = 0 To 31            'KAOTXT
            WriteLine(S1, KaoTxt(II))
        Next
        FileClose(S1)

        Exit Sub
10:
        L0 = MsgBox("データが不正です！(DLDATA-WRITE)" + vbCrLf + Err.Description, vbCritical + vbOKOnly, "エラー")
        FileClose(S1)
    End Sub
    ''' <summary>
    ''' Compares the first usersystem row's maruversion2 with NowVersion. It returns True only if
    ''' the server version is higher and the user answers Yes. An empty table returns False with no
    ''' message, and there is no error handler.
    ''' </summary>
    Public Function VersionCheck() As Boolean
        VersionCheck = False
        Dim L0 As Long, T1 As String, T2 As String, W11 As Integer, updatetm As String, uptmZ As String

        '----------(ＩＤデーターのＩＤ確認）
        Dim conMain As New System.Data.SqlClient.SqlConnection
        Dim sqlStr As String = "SELECT maruversion2,lastupdate2 FROM usersystem"
        conMain.ConnectionString = ConnectMojiA
        Dim cMD As New SqlCommand(sqlStr, conMain)
        Dim DA As New SqlDataAdapter(cMD)
        Dim ds As New DataSet
        DA.Fill(ds)

        If ds.Tables(0).Rows.Count < 1 Then
            Exit Function
        End If
        W11 = CInt(ds.Tables(0).Rows(0).Item("maruversion2"))  'usersystem
        updatetm = ds.Tables(0).Rows(0).Item("lastupdate2").ToString()
        uptmZ = FormatDateDisplay(updatetm)
        If W11 > NowVersion Then
            ' The version is an integer in hundredths, so 125 is shown as "1.25".
            T1 = "新しいバージョンがあります。(Ver " + Format(W11 / 100.0, "0.##") + " ・ Upload " + uptmZ + ")"
            T2 = "アップデートしますか？"
            L0 = MsgBox(T1 + vbCrLf + T2, vbYesNo + vbInformation, "バージョン確認")
            If L0 = vbYes Then
                VersionCheck = True
            End If
        Else
            L0 = MsgBox("最新バージョンです。", vbInformation, "バージョン確認")
        End If
        conMain.Close()
        conMain.Dispose()
    End Function
    ''' <summary>
    ''' Reads the gnumber = 1 row for UserCode, putting gtext into UpLoadTM and gcnt into HoniCnt.
    ''' With no row it shows a message and leaves both unchanged. There is no error handler, so
    ''' exceptions reach the caller.
    ''' </summary>
    Public Sub ReadSvData1()
        Dim conMain As New System.Data.SqlClient.SqlConnection
        Dim L0 As Long
        Dim SQL_StrD As String = "SELECT gtext,gcnt FROM usergam WHERE userid=@userid and gnumber=1"
        conMain.ConnectionString = ConnectMojiB
        Dim cMDD As New SqlCommand(SQL_StrD, conMain)
        cMDD.Parameters.AddWithValue("@userid", UserCode)
        Dim DAD As New SqlDataAdapter(cMDD)
        Dim ds2 As New DataSet
        DAD.Fill(ds2)

        If ds2.Tables(0).Rows.Count < 1 Then
            L0 = MsgBox("通信ERRまたはIDの不正", vbInformation + vbOKOnly, "エラー")
        Else
            UpLoadTM = ds2.Tables(0).Rows(0).Item("gtext").ToString()
            HoniCnt = CInt(ds2.Tables(0).Rows(0).Item("gcnt").ToString())
        End If
        conMain.Close()
        conMain.Dispose()
    End Sub

End Module
