' Reads and writes the current user's rows in SQL Server: a counter and timestamp in usergam, an
' upload marker in usersg, account and lock data in userdata, a stored background image, and the
' server's version row in usersystem. Results go into shared module-level variables such as
' UpDateCnt, UpDateUpTm, IdLock, SvLockCode, RLUser, ServerLock and HaikeiNow, and most failures
' are reported with message boxes. The usergam and usersg statements use ConnectMojiB, while the
' userdata and usersystem ones use ConnectMojiA. DnLoadSystem loads UpDateCnt, and UpLoad_System
' then increments it and writes it back, so calling them in that order keeps the stored count
' continuous.
Imports System.Data.SqlClient

Module connectmain

    Public Sub UpLoad_System()
        Dim NowTime As String

        ' The yyMMddHHmmss pattern gives two digits each for year, month, day, hour, minute and
        ' second, twelve characters in all, and the result is stored in gtext.
        NowTime = Format(Now, "yyMMddHHmmss")

        ' The counter is incremented in memory before the write, so the stored gcnt is one above
        ' the value last loaded. For example, a loaded 7 is saved as 8.
        UpDateCnt = UpDateCnt + 1

        ' Only this user's gnumber=1 row is changed, and gdata and guse are reset to the same
        ' fixed values on every call.
        Dim kensaku As String = "UPDATE usergam Set gdata=0x0001e240" & _
                                ",guse=0" & _
                                ",gcnt=@gcnt" & _
                                ",gtext=@gtext" & _
                                " WHERE userid = @userid" & _
                                " AND gnumber=1"
        Using sqlCon As New System.Data.SqlClient.SqlConnection(ConnectMojiB)
            Dim sqlCmd As New System.Data.SqlClient.SqlCommand(kensaku, sqlCon)
            sqlCmd.Parameters.AddWithValue("@gcnt", UpDateCnt)
            sqlCmd.Parameters.AddWithValue("@gtext", NowTime)
            ' A Nothing UserCode is sent as an empty string, so the parameter always has a value
            ' and the WHERE clause then matches only a row with an empty userid.
            sqlCmd.Parameters.AddWithValue("@userid", If(UserCode, ""))
            sqlCon.Open()
            ' The affected row count is not checked, so if the user has no gnumber=1 row, nothing
            ' is written and no error is raised.
            sqlCmd.ExecuteNonQuery()
        End Using

    End Sub


    Public Sub UpLoadSet()
        Dim kensaku As String

        Dim NowTime = Format(Now, "yyMMddHHmmss")

        ' Every usersg row with this userid gets cmdno 800 and the current twelve-character time
        ' in uploadtm.
        kensaku = "UPDATE usersg SET cmdno=800" & _
                  ",uploadtm=@uploadtm" & _
                  " WHERE userid = @userid"
        Using sqlCon As New System.Data.SqlClient.SqlConnection(ConnectMojiB)
            Dim sqlCmd As New System.Data.SqlClient.SqlCommand(kensaku, sqlCon)
            sqlCmd.Parameters.AddWithValue("@uploadtm", NowTime)
            sqlCmd.Parameters.AddWithValue("@userid", If(UserCode, ""))
            sqlCon.Open()
            sqlCmd.ExecuteNonQuery()
        End Using


    End Sub

    Public Sub DnLoadSystem()
        Dim rtn As Long
        Dim Connect As New System.Data.SqlClient.SqlConnection

        ' Any exception in the query, including a connection failure inside Fill, jumps to
        ' ErrHandler. It shows a message and leaves UpDateUpTm and UpDateCnt unchanged.
        On Error GoTo ErrHandler
        ' Select用のSQL文を作成
        Dim select_statement As String = "SELECT gtext,gcnt" & _
                                         " FROM usergam" & _
                                         " WHERE userid=@userid" & _
                                         " AND gnumber=1"
        Connect.ConnectionString = ConnectMojiB

        ' Select実行
        Dim sc As New System.Data.SqlClient.SqlCommand(select_statement, Connect)
        sc.Parameters.AddWithValue("@userid", If(UserCode, ""))
        Dim da As New System.Data.SqlClient.SqlDataAdapter(sc)
        Dim ds As New DataSet()

        ' SqlDataAdapter.Fill opens and closes the connection itself, which is why no Open call
        ' appears here.
        da.Fill(ds)

        ' With no matching row, the shared values keep what they held before, so a following
        ' UpLoad_System increments the old count.
        If ds.Tables.Item(0).Rows.Count < 1 Then
            rtn = MsgBox("通信ERRまたはIDの不正", MsgBoxStyle.Information, "エラー")
        Else
            ' A DBNull gtext becomes an empty string through ToString.
            UpDateUpTm = ds.Tables(0).Rows(0)("gtext").ToString
            UpDateCnt = ds.Tables(0).Rows(0)("gcnt")
        End If

        Connect.Close()
        Connect.Dispose()
        Exit Sub

ErrHandler:
        rtn = MsgBox("IDが不正または通信ができません。", MsgBoxStyle.Exclamation, "NetWorkErr")

    End Sub


    ''' <summary>
    ''' Looks up the ID in userdata, copies its dbno, uselimit, idlock and lockcode into shared
    ''' variables, and sets RLUser and ServerLock. It returns True whenever the row is found and the
    ''' lock step does not stop it, even after the usage limit has passed, so callers must read
    ''' ServerLock and RLUser for that. n1 = 1 adds a message box with the connection result.
    ''' </summary>
    Public Function UserIdCheck(ByVal ID5 As String, ByVal n1 As Byte) As Boolean
        ' Both flags are reset first, so each early exit leaves them False.
        UserIdCheck = False
        RLUser = False

        On Error GoTo ErrHandler

        Dim Connect As New System.Data.SqlClient.SqlConnection
        ' Select用のSQL文を作成
        Dim select_statement As String
        Dim ID As String = ID5
        select_statement = "SELECT dbno,uselimit,guestcheck,idlock,lockcode" & _
                           " FROM userdata" & _
                           " WHERE userid=@userid"
        Connect.ConnectionString = ConnectMojiA

        ' Select実行
        Dim sc As New System.Data.SqlClient.SqlCommand(select_statement, Connect)
        sc.Parameters.AddWithValue("@userid", If(ID, ""))
        Dim da As New System.Data.SqlClient.SqlDataAdapter(sc)
        Dim ds As New DataSet()

        Dim rtn As Long
        Dim message1 As String
        Dim message2 As String
        Dim message3 As String

        da.Fill(ds)
        If ds.Tables.Item(0).Rows.Count < 1 Then

            message1 = "サーバー[" & ipadd1 & "." & ipadd2 & "." & ipadd3 & "." & ipadd4 & "]に接続できました。"
            message2 = "設定されていないIDです。"
            message3 = "ID:[ " & ID & " ]"
            rtn = MsgBox(message1 & vbCrLf & _
                         message2 & vbCrLf & _
                         message3, MsgBoxStyle.Information, "未設定のID")
            ' Skipping to label1 bypasses UserIdCheck = True, so a missing ID returns False with
            ' RLUser False.
            GoTo label1
        End If

        ' guestcheck is converted from text with CByte; a non-numeric value or one outside 0 to
        ' 255 raises and goes to ErrHandler.
        Dim Login As Byte = CByte(ds.Tables(0).Rows(0)("guestcheck").ToString)
        Dbkubun = ds.Tables(0).Rows(0)("dbno").ToString
        Userkigen = ds.Tables(0).Rows(0)("uselimit").ToString
        IdLock = ds.Tables(0).Rows(0)("idlock")
        SvLockCode = ds.Tables(0).Rows(0)("lockcode").ToString

        message1 = "サーバー[" & ipadd1 & "." & ipadd2 & "." & ipadd3 & "." & ipadd4 & "]に"
        If IdLock = 1 Then
            message2 = "ID:[ " & ID & " ] " & "[LOCK]"
        Else
            message2 = "ID:[ " & ID & " ] "
        End If
        If n1 = 1 Then
            If Login = 1 Then
                message3 = "試用版ユーザーとして接続できました。"
            Else
                message3 = "正規ユーザーとして接続できました。"
            End If
            rtn = MsgBox(message1 & vbCrLf & _
                         message2 & vbCrLf & _
                         message3, MsgBoxStyle.Information, "通信結果")
        End If

        ' The dates are compared as strings, which orders them correctly only while uselimit holds
        ' the same six-digit yyMMdd form. The limit day itself still passes, because only a
        ' strictly later day fails.
        Dim NowTime = Format(Now, "yyMMdd")
        Dim HyoKigen As String
        HyoKigen = DtDTHyo(Userkigen)

        If NowTime > Userkigen Then
            rtn = MsgBox("本パソコンでの試用版の期限は過ぎました。" & "(使用期限:" & HyoKigen & ")", 48, "期限切れ")
            ' An expired limit sets ServerLock but still falls through, and the lock branch below
            ' can set ServerLock back to False.
            ServerLock = True
        Else
            RLUser = True
        End If

        If IdLock = 1 Then
            ' A locked ID whose server code differs from the local LockCode needs the dialog,
            ' while a matching code releases the lock directly.
            If SvLockCode <> LockCode Then
                ' KaijoSet is cleared before the modal dialog, so the ID stays locked and the
                ' function returns False unless KaijoSet is True once the dialog closes.
                KaijoSet = False
                id_p2.ShowDialog()
                If KaijoSet = False Then
                    ServerLock = True
                    RLUser = False
                    GoTo label1
                End If
                ServerLock = False
            Else
                ServerLock = False
            End If
        End If

        UserIdCheck = True
label1:
        ' The normal path and the missing-row path both end here; Fill has already closed the
        ' connection, so these calls only release it.
        Connect.Close()
        Connect.Dispose()
        Exit Function

ErrHandler:
        rtn = MsgBox("通信ができない、又はＩＤが正しくありません。(ID CHECK)", 48, "NetWork Err")
        Connect.Close()
        Connect.Dispose()

    End Function

    ''' <summary>
    ''' Reads only the lock flag and code for the ID and refreshes IdLock and SvLockCode. It returns
    ''' True just when idlock is 1, and False for a missing row or an error.
    ''' </summary>
    Public Function ServerLockCheck(ByVal ID5 As String) As Boolean
        ServerLockCheck = False

        On Error GoTo ErrHandler

        Dim Connect As New System.Data.SqlClient.SqlConnection
        ' Select用のSQL文を作成
        Dim select_statement As String
        Dim ID As String = ID5
        select_statement = "SELECT idlock,lockcode" & _
                           " FROM userdata" & _
                           " WHERE userid=@userid"
        Connect.ConnectionString = ConnectMojiA

        ' Select実行
        Dim sc As New System.Data.SqlClient.SqlCommand(select_statement, Connect)
        sc.Parameters.AddWithValue("@userid", If(ID, ""))
        Dim da As New System.Data.SqlClient.SqlDataAdapter(sc)
        Dim ds As New DataSet()

        Dim rtn As Long
        Dim message1 As String
        Dim message2 As String
        Dim message3 As String

        da.Fill(ds)
        If ds.Tables.Item(0).Rows.Count < 1 Then

            message1 = "サーバー[" & ipadd1 & "." & ipadd2 & "." & ipadd3 & "." & ipadd4 & "]に接続できました。"
            message2 = "設定されていないIDです。"
            message3 = "ID:[ " & ID & " ]"
            rtn = MsgBox(message1 & vbCrLf & _
                         message2 & vbCrLf & _
                         message3, MsgBoxStyle.Information, "未設定のID")
            GoTo label1
        End If

        IdLock = ds.Tables(0).Rows(0)("idlock")
        SvLockCode = ds.Tables(0).Rows(0)("lockcode").ToString

        If IdLock = 1 Then
            ServerLockCheck = True
        End If

label1:
        Connect.Close()
        Connect.Dispose()
        Exit Function

ErrHandler:
        rtn = MsgBox("通信ができない、又はＩＤが正しくありません。(LOCK CHECK)", 48, "NetWork Err")
        Connect.Close()
        Connect.Dispose()

    End Function

    ''' <summary>
    ''' Loads this user's gnumber=502 gdata bytes into HaikeiNow as an Image. HaikeiNow stays
    ''' Nothing when there is no row or the column is NULL, and an exception here is not caught, so
    ''' it reaches the caller.
    ''' </summary>
    Public Sub HaikeiRead()

        Using Connect As New System.Data.SqlClient.SqlConnection
            ' Select用のSQL文を作成
            HaikeiNow = Nothing

            Dim select_statement As String = "SELECT gdata" & _
                                             " FROM usergam" & _
                                             " WHERE userid=@userid" & _
                                             " and gnumber=502"
            Connect.ConnectionString = ConnectMojiB

            ' Select実行
            Dim sc As New System.Data.SqlClient.SqlCommand(select_statement, Connect)
            sc.Parameters.AddWithValue("@userid", If(UserCode, ""))
            Dim da As New System.Data.SqlClient.SqlDataAdapter(sc)
            Dim ds As New DataSet()


            da.Fill(ds)
            Dim rtn As Long
            If ds.Tables.Item(0).Rows.Count < 1 Then
                rtn = MsgBox("通信ERRまたはIDの不正", MsgBoxStyle.Information, "エラー")
                GoTo label1
            End If

            If (ds.Tables(0).Rows(0)("gdata") Is System.DBNull.Value) Then 'データがNULLの時処理
                HaikeiNow = Nothing

            Else                                           'データがNULlでない時処理
                Dim datalst As Byte() = _
                    CType(ds.Tables(0).Rows(0)("gdata"), Byte())

                ' バイト配列をビットマップに変換する
                Dim ic As New ImageConverter()
                ' ImageConverter decodes the byte array as image data; bytes that are not a
                ' readable image raise an exception.
                Dim bmp As System.Drawing.Image = _
                    CType(ic.ConvertFrom(datalst), _
                    System.Drawing.Image)
                HaikeiNow = bmp
            End If

label1:
            Connect.Close()
            Connect.Dispose()

        End Using

    End Sub

    ''' <summary>
    ''' Writes the lock state for the ID and mirrors it in shared variables. n1 = 1 sets idlock 1
    ''' with the local LockCode, and any other value sets idlock 0 with an empty code. UserCode is
    ''' overwritten with ID5 first, so later UserCode-based calls target this ID. The function
    ''' returns True on every completed write, and a database error propagates to the caller.
    ''' </summary>
    Public Function UserServerLockSet(ByVal ID5 As String, ByVal n1 As Byte) As Boolean
        Dim ret As Boolean
        Dim kensaku As String
        Dim KariCode As String = ""
        Dim SetCode As String

        UserCode = ID5

        If n1 = 1 Then
            kensaku = "UPDATE userdata SET idlock=1" & _
                      ",lockcode=@lockcode" & _
                      " WHERE userid=@userid"
            SetCode = LockCode
        Else
            kensaku = "UPDATE userdata SET idlock=0" & _
                      ",lockcode=@lockcode" & _
                      " WHERE userid=@userid"
            SetCode = KariCode
        End If
        Using sqlCon As New System.Data.SqlClient.SqlConnection(ConnectMojiA)
            Dim sqlCmd As New System.Data.SqlClient.SqlCommand(kensaku, sqlCon)
            sqlCmd.Parameters.AddWithValue("@lockcode", If(SetCode, ""))
            sqlCmd.Parameters.AddWithValue("@userid", If(UserCode, ""))
            sqlCon.Open()
            sqlCmd.ExecuteNonQuery()
        End Using

        ret = True
        ' IdLock takes n1 as given, so an n1 of 2 is kept in memory while the server received 0.
        IdLock = n1
        ' SvLockCode gets the local LockCode on both paths, including an unlock, where the server
        ' now holds an empty code.
        SvLockCode = LockCode

        Return ret

    End Function


    ''' <summary>
    ''' Reads the first usersystem row and compares its maruversion1 with NowVersion. It returns
    ''' True only when the server's version is higher and the user answers Yes.
    ''' </summary>
    Public Function VersionCheck() As Boolean
        VersionCheck = False
        Dim LU As String              ' 　ラストアップロード

        On Error GoTo ErrHandler

        Dim Connect As New System.Data.SqlClient.SqlConnection
        ' Select用のSQL文を作成
        Dim select_statement As String = "SELECT maruversion1,lastupdate1" & _
                                        " FROM usersystem"
        Connect.ConnectionString = ConnectMojiA

        ' Select実行
        Dim sc As New System.Data.SqlClient.SqlCommand(select_statement, Connect)
        Dim da As New System.Data.SqlClient.SqlDataAdapter(sc)
        Dim ds As New DataSet()
        Dim rtn As Long
        Dim message1 As String
        Dim message2 As String

        da.Fill(ds)
        ' An empty usersystem table skips every message and returns False.
        If ds.Tables.Item(0).Rows.Count < 1 Then
            GoTo label1
        End If

        Dim SvVer1 As Integer = ds.Tables(0).Rows(0)("maruversion1")
        LU = ds.Tables(0).Rows(0)("lastupdate1").ToString
        Dim LU_hyo As String = DtDTHyo(LU)

        ' Both versions are whole numbers, so a server value of 123 against a local 120 offers the
        ' update, while an equal value counts as current.
        If SvVer1 > NowVersion Then

            ' The version is stored in hundredths, so 123 shows as "1.23". "0.##" drops trailing
            ' zeros, so 120 shows as "1.2", and keeps the leading zero of 95, "0.95".
            message1 = "新しいバージョンがあります。" & "(Ver " & Format(SvVer1 / 100, "0.##") & _
                                              " ・ Upload " & LU_hyo & ")"
            message2 = "アップデートしますか？"
            rtn = MsgBox(message1 & vbCrLf & _
                        message2, _
                        MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "バージョン確認")
            If rtn = vbYes Then
                VersionCheck = True
            End If

        Else
            rtn = MsgBox("最新バージョンです。", MsgBoxStyle.Information, "バージョン確認")
        End If

label1:
        Connect.Close()
        Connect.Dispose()
        Exit Function

' VersionCheck was set False at the start, so a communication failure returns False after the
' message.
ErrHandler:
        rtn = MsgBox("通信が途切れました。(Version Check)", MsgBoxStyle.Exclamation, "NetWork Err")
        Connect.Close()
        Connect.Dispose()

    End Function


End Module
