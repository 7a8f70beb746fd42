Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' Form that moves two files between the program folder and the usersystem table on SQL Server.
''' Load reads the environment file and builds the connection string. Shown displays the version
''' stored on the server. CmdU downloads mitevik.exe and honicdoc.pdf from the table and restarts
''' the program. CmdUP uploads both local files into the table.
''' </summary>
Public Class maruv
    Public UpdateDtTm As String


    ''' <summary>
    ''' The four parts of the server's IPv4 address, read from KANKYOU.REC. When all four are 255
    ''' (&amp;HFF), ConnectSet uses a named server instead of the address.
    ''' </summary>
    Dim ipadd1 As Short
    Dim ipadd2 As Short
    Dim ipadd3 As Short
    Dim ipadd4 As Short
    Dim usermailaddress As String
    Dim UserCode As String
    Dim Dbkubun As String
    Dim Userkigen As String
    Dim EnvFlnameW As String
    Dim EnvFlnameR As String
    Dim FirstLoad As Boolean
    Dim LockCode As String
    ''' <summary>
    ''' Connection string built by ConnectSet and used by every query and update. It stays Nothing
    ''' until Load has run ConnectSet.
    ''' </summary>
    Dim ConnectMojiA As String

    ''' <summary>
    ''' Holds the last blob downloaded. DnLoad_sys and DnLoad_doc each overwrite it before saving,
    ''' so the two must not share a value across calls.
    ''' </summary>
    Private PFdatax() As Byte

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click

        Dim myPath As String
        Dim flgBool As Boolean

        myPath = IO.Path.Combine(My.Application.Info.DirectoryPath, "mitevik.exe")
        ' Visual Basic's And does not short-circuit, so the document download runs even when the
        ' program download fails. The restart happens only when both return True.
        flgBool = DnLoad_sys()
        flgBool = DnLoad_doc() And flgBool

        If flgBool = True Then
            ' flgBool is reused here to hold the MsgBox result, and nothing reads it afterwards.
            flgBool = MsgBox("バージョンアップは終了しました。", vbInformation, "処理結果")
            Process.Start(myPath)
        End If
        ' End terminates the whole process after the form closes, whether or not the update
        ' succeeded.
        Call Me.Close()
        End
    End Sub
    Private Sub maruv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KanriRead must come first because ConnectSet builds the server address from the ipadd
        ' fields it fills.
        KanriRead()
        ConnectSet()
    End Sub

    ''' <summary>
    ''' Keeps the current executable as honicbk.exe, replacing any older backup, so that ExeSysSave
    ''' writes a fresh mitevik.exe. RenameFile takes a bare new name, which is why dstP has no
    ''' folder while dstP2 is the full path used for the existence check.
    ''' </summary>
    Private Sub Renamesyori()
        Dim srcP As String
        Dim dstP As String
        Dim dstP2 As String

        srcP = My.Application.Info.DirectoryPath & "\mitevik.exe"
        dstP = "honicbk.exe"
        dstP2 = My.Application.Info.DirectoryPath & "\honicbk.exe"
        If System.IO.File.Exists(dstP2) = True Then
            ' RenameFile throws if the target name already exists, so the previous backup is
            ' removed first.
            My.Computer.FileSystem.DeleteFile(dstP2)
        End If
        My.Computer.FileSystem.RenameFile(srcP, dstP)
    End Sub

    ''' <summary>
    ''' Removes the old PDF before ExeDocSave writes it. A file opened in Binary mode is not
    ''' truncated, so a shorter new document would otherwise keep the tail of the old one.
    ''' </summary>
    Private Sub DocKillSyori()
        Dim dstP2 As String

        dstP2 = My.Application.Info.DirectoryPath & "\honicdoc.pdf"
        If IO.File.Exists(dstP2) = True Then
            Call My.Computer.FileSystem.DeleteFile(dstP2)
        End If
    End Sub

    ''' <summary>
    ''' Reads twelve values from KANKYOU.REC in a fixed order, which must match the order in which
    ''' the file was written. If any Input fails, the fields read so far keep their values and the
    ''' rest stay at their defaults. For example, a failure on the first line leaves the address as
    ''' 0.0.0.0.
    ''' </summary>
    Public Sub KanriRead()
        Dim Readfile As String
        Dim ret As Short
        Dim FlNo As Integer
        FlNo = FreeFile()
        On Error GoTo Label1

        Readfile = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        FileClose(FlNo)
        FileOpen(FlNo, Readfile, OpenMode.Input)
        Input(FlNo, ipadd1)
        Input(FlNo, ipadd2)
        Input(FlNo, ipadd3)
        Input(FlNo, ipadd4)
        Input(FlNo, usermailaddress)
        Input(FlNo, UserCode)
        Input(FlNo, Dbkubun)
        Input(FlNo, Userkigen)
        Input(FlNo, EnvFlnameW)
        Input(FlNo, EnvFlnameR)
        Input(FlNo, FirstLoad)
        Input(FlNo, LockCode)
        FileClose(FlNo)

        Exit Sub
Label1:
        ret = MsgBox("データが不正です！(KANRIREAD)" & vbCrLf & Err.Description, vbCritical, "エラー")

        FileClose(FlNo)


    End Sub
    Public Sub ConnectSet()
        Dim ConnectMojiX As String
        Dim ipadd1X As String
        Dim ipadd2X As String
        Dim ipadd3X As String
        Dim ipadd4X As String
        Dim ConnectStr As String
        If ipadd1 = &HFF And ipadd2 = &HFF And ipadd3 = &HFF And ipadd4 = &HFF Then
            ConnectStr = "dbserver.example\SQLEXPRESS"
        Else
            ipadd1X = CStr(ipadd1)
            ipadd2X = CStr(ipadd2)
            ipadd3X = CStr(ipadd3)
            ipadd4X = CStr(ipadd4)
            ConnectMojiX = ipadd1X & "." & ipadd2X & "." & ipadd3X & "." & ipadd4X
            ConnectStr = ConnectMojiX & "\SQLEXPRESS" & "," & "1433"
        End If

        ConnectMojiA = ""
        ConnectMojiA = "Server=" & ConnectStr & ";"
        ' The account is a setting of marucvup.exe.config, not part of the program.
        Dim Settei = Configuration.ConfigurationManager.OpenExeConfiguration(Reflection.Assembly.GetExecutingAssembly().Location).AppSettings.Settings
        ' If the DbUser or DbPassword key is missing from appSettings, the indexer returns Nothing
        ' and .Value throws.
        ConnectMojiA = ConnectMojiA & "User ID=" & Settei("DbUser").Value & ";"
        ConnectMojiA = ConnectMojiA & "Password=" & Settei("DbPassword").Value & ";"
        ConnectMojiA = ConnectMojiA & "Initial Catalog=giveid"

    End Sub

    ''' <summary>
    ''' Reads mitevik.exe from the program folder and stores its bytes in dlsystem1. The UPDATE has
    ''' no WHERE clause, so it writes to every row of usersystem.
    ''' </summary>
    Public Sub UpLoad_sys()
        Dim flname As String
        flname = My.Application.Info.DirectoryPath & "\mitevik.exe"

        Dim bufFile As FileStream
        bufFile = New FileStream(flname, FileMode.Open, FileAccess.Read)

        ' An upper bound of Length - 1 gives an array of exactly Length bytes. An empty file gives
        ' an upper bound of -1, which is a zero-length array.
        Dim Data_bin(bufFile.Length - 1) As Byte
        bufFile.Read(Data_bin, 0, Data_bin.Length)
        bufFile.Close()

        Dim sql_items As String
        sql_items = "UPDATE usersystem SET dlsystem1= @pic"

        '接続を開き、コマンドを実行します。
        Using con As New SqlConnection(ConnectMojiA)
            Dim sc As New SqlCommand(sql_items, con)
            'Binary型のParameterを追加し値を設定します。
            sc.Parameters.Add("@pic", SqlDbType.Binary, Data_bin.Length).Value = Data_bin
            con.Open()
            sc.ExecuteNonQuery()
        End Using
    End Sub
    ''' <summary>
    ''' Same as UpLoad_sys, but stores honicdoc.pdf in the helpdoc1 column.
    ''' </summary>
    Public Sub UpLoad_doc()
        Dim flname As String
        flname = My.Application.Info.DirectoryPath & "\honicdoc.pdf"

        Dim bufFile As FileStream
        bufFile = New FileStream(flname, FileMode.Open, FileAccess.Read)

        Dim Data_bin(bufFile.Length - 1) As Byte
        bufFile.Read(Data_bin, 0, Data_bin.Length)
        bufFile.Close()

        Dim sql_items As String
        sql_items = "UPDATE usersystem SET helpdoc1= @pic"

        '接続を開き、コマンドを実行します。
        Using con As New SqlConnection(ConnectMojiA)
            Dim sc As New SqlCommand(sql_items, con)
            'Binary型のParameterを追加し値を設定します。
            sc.Parameters.Add("@pic", SqlDbType.Binary, Data_bin.Length).Value = Data_bin
            con.Open()
            sc.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Takes dlsystem1 from the first row returned; with no ORDER BY, the server decides which row
    ''' that is. If there is no row or the value is NULL, it shows a message and returns False
    ''' without touching any file. Otherwise it stops running copies of mitevik, renames the
    ''' executable to the backup name, writes the new bytes and returns True. The result of
    ''' ExeSysSave is not checked.
    ''' </summary>
    Public Function DnLoad_sys() As Boolean
        Dim Retx As Long
        Dim systemss As Boolean

        Dim dbConnection As SqlConnection
        dbConnection = New SqlConnection

        Dim s_conection As String

        '・・・文字列接続文字列定義・・・
        Dim sql_syoku As String
        Dim sql_syoku1 As String
        Dim sql_items As String

        DnLoad_sys = False

        sql_syoku = "SELECT dlsystem1"
        sql_syoku1 = " FROM usersystem"
        sql_items = sql_syoku & sql_syoku1

        '・・・データベース接続定義・・・
        s_conection = ConnectMojiA
        dbConnection.ConnectionString = s_conection


        '　　SQL構文の定義
        Dim dbCommand As SqlCommand
        Dim dbAdapter As SqlDataAdapter
        Dim dbDataSet As DataSet
        dbCommand = New SqlCommand(sql_items, dbConnection)
        dbAdapter = New SqlDataAdapter(dbCommand)

        '　　データセットの作成
        dbDataSet = New DataSet()
        ' Fill opens and closes the connection itself, so the Close and Dispose calls below act on
        ' a connection that is already closed.
        dbAdapter.Fill(dbDataSet)

        '取り出して、セッティングする。
        If dbDataSet.Tables(0).Rows.Count < 1 OrElse IsDBNull(dbDataSet.Tables(0).Rows(0).Item("dlsystem1")) Then
            ' 通信ERR又は番号が一致しない=0
            Retx = MsgBox("通信ERRまたはIDの不正", vbOKOnly + vbInformation, "エラー")
            Exit Function

        Else
            '１件目
            PFdatax = dbDataSet.Tables(0).Rows(0).Item("dlsystem1")
        End If

        'プロセスの停止
        Dim ps() As Process
        ps = Process.GetProcessesByName("mitevik")

        Dim p As Process
        For Each p In ps
            ' The running copies are stopped so that Renamesyori can rename the executable file.
            p.Kill()
        Next

        Application.DoEvents()

        '  バックアップしてリネームする。
        Renamesyori()
        ' 本体を作成

        systemss = ExeSysSave(PFdatax)

        dbConnection.Close()
        dbConnection.Dispose()

        DnLoad_sys = True

    End Function

    ''' <summary>
    ''' Same flow as DnLoad_sys for helpdoc1 and honicdoc.pdf, but no process is stopped. The old
    ''' document is deleted instead of backed up.
    ''' </summary>
    Public Function DnLoad_doc() As Boolean
        Dim Retx As Long
        Dim docss As Boolean


        Dim dbConnection As SqlConnection
        dbConnection = New SqlConnection

        Dim s_conection As String

        '・・・文字列接続文字列定義・・・
        Dim sql_syoku As String
        Dim sql_syoku1 As String
        Dim sql_items As String

        DnLoad_doc = False

        sql_syoku = "SELECT helpdoc1"
        sql_syoku1 = " FROM usersystem"
        sql_items = sql_syoku & sql_syoku1

        '・・・データベース接続定義・・・
        s_conection = ConnectMojiA
        dbConnection.ConnectionString = s_conection


        '　　SQL構文の定義
        Dim dbCommand As SqlCommand
        Dim dbAdapter As SqlDataAdapter
        Dim dbDataSet As DataSet
        dbCommand = New SqlCommand(sql_items, dbConnection)
        dbAdapter = New SqlDataAdapter(dbCommand)

        '　　データセットの作成
        dbDataSet = New DataSet()
        dbAdapter.Fill(dbDataSet)

        '取り出して、セッティングする。
        If dbDataSet.Tables(0).Rows.Count < 1 OrElse IsDBNull(dbDataSet.Tables(0).Rows(0).Item("helpdoc1")) Then
            ' 通信ERR又は番号が一致しない=0
            Retx = MsgBox("通信ERRまたはIDの不正", vbOKOnly + vbInformation, "エラー")
            Exit Function

        Else
            '１件目
            PFdatax = dbDataSet.Tables(0).Rows(0).Item("helpdoc1")
        End If

        Application.DoEvents()

        DocKillSyori()
        ' ドキュメントを作成

        docss = ExeDocSave(PFdatax)

        dbConnection.Close()
        dbConnection.Dispose()

        DnLoad_doc = True

    End Function

    ''' <summary>
    ''' Writes the downloaded bytes to mitevik.exe in Binary mode. After Renamesyori that file no
    ''' longer exists, so it is created fresh. The function always returns True; I/O errors surface
    ''' as exceptions.
    ''' </summary>
    Private Function ExeSysSave(ByVal getbyte() As Byte) As Boolean
        Dim svFlnm As String
        svFlnm = My.Application.Info.DirectoryPath & "\mitevik.exe"

        Dim FlNo As Integer
        FlNo = FreeFile()
        FileOpen(FlNo, svFlnm, OpenMode.Binary)
        FilePut(FlNo, getbyte)
        FileClose(FlNo)
        ExeSysSave = True
    End Function

    Private Function ExeDocSave(ByVal getbyte() As Byte) As Boolean
        Dim svFlnm As String
        svFlnm = My.Application.Info.DirectoryPath & "\honicdoc.pdf"

        Dim FlNo As Integer
        FlNo = FreeFile()
        FileOpen(FlNo, svFlnm, OpenMode.Binary)
        FilePut(FlNo, getbyte)
        FileClose(FlNo)
        ExeDocSave = True
    End Function

    ''' <summary>
    ''' Uploads the program first and then the document. The message appears only if neither call
    ''' throws.
    ''' </summary>
    Private Sub CmdUP_Click(sender As Object, e As EventArgs) Handles CmdUP.Click
        Call UpLoad_sys()
        Call UpLoad_doc()
        MsgBox("アップロードしました。")
    End Sub

    ''' <summary>
    ''' Reads maruversion1 and lastupdate1 from the first row and shows them on LB1. It always
    ''' returns False.
    ''' </summary>
    Public Function VersionCheck() As Boolean
        Dim flgx As Boolean
        Dim updatetmp As String
        Dim updatedttmp As String
        Dim verxxx As Short

        flgx = False
        Dim dbConnection As SqlConnection
        dbConnection = New SqlConnection

        Dim s_conection As String

        '・・・文字列接続文字列定義・・・
        Dim sql_syoku As String
        Dim sql_syoku1 As String
        Dim sql_items As String

        sql_syoku = "SELECT maruversion1" & "," & "lastupdate1"
        sql_syoku1 = " FROM usersystem"
        sql_items = sql_syoku & sql_syoku1

        '・・・データベース接続定義・・・
        s_conection = ConnectMojiA
        dbConnection.ConnectionString = s_conection


        '　　SQL構文の定義
        Dim dbCommand As SqlCommand
        Dim dbAdapter As SqlDataAdapter
        Dim dbDataSet As DataSet
        dbCommand = New SqlCommand(sql_items, dbConnection)
        dbAdapter = New SqlDataAdapter(dbCommand)

        '　　データセットの作成
        dbDataSet = New DataSet()
        dbAdapter.Fill(dbDataSet)

        '取り出して、セッティングする。
        If dbDataSet.Tables(0).Rows.Count < 1 Then
            ' 通信ERR又は番号が一致しない=0
        Else
            '１件目
            verxxx = CShort(dbDataSet.Tables(0).Rows(0).Item("maruversion1"))
            updatetmp = dbDataSet.Tables(0).Rows(0).Item("lastupdate1").ToString
            updatedttmp = DtDTHyo(updatetmp)

            ' The version is stored as a whole number in hundredths. For example, 123 / 100
            ' formatted with "0.##" shows "Ver 1.23", and 150 shows "Ver 1.5".
            LB1.Text = "Ver " & Format(verxxx / 100, "0.##") & "  (" & updatedttmp & ") へアップデートします"


        End If
        dbConnection.Close()
        dbConnection.Dispose()
        VersionCheck = flgx

    End Function

    ''' <summary>
    ''' A six-character string is split two by two with slashes, so "123456" becomes "12/34/56". Any
    ''' other length, including an empty string, is returned unchanged.
    ''' </summary>
    Public Function DtDTHyo(d1 As String) As String
        Dim retx As String


        retx = ""
        If Len(d1) <> 6 Then
            retx = d1
        Else
            retx = Strings.Left(d1, 2) & "/" & Mid(d1, 3, 2) & "/" & Mid(d1, 5, 2)
        End If
        DtDTHyo = retx
    End Function

    ''' <summary>
    ''' The download button works only while CK1 is ticked.
    ''' </summary>
    Private Sub CK1_CheckedChanged(sender As Object, e As EventArgs) Handles CK1.CheckedChanged
        If CK1.Checked = True Then
            CmdU.Enabled = True
        Else
            CmdU.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so the connection string is ready. DoEvents lets the form paint
    ''' before the query blocks the UI thread.
    ''' </summary>
    Private Sub maruv_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        ' 現時点のバージョンＮｏ．を表示する。
        Call VersionCheck()

    End Sub


    ''' <summary>
    ''' Writes the name of every running process to the console. Stop breaks into the debugger when
    ''' a process named mitevik is found.
    ''' </summary>
    Private Sub BT3_Click(sender As Object, e As EventArgs) Handles BT3.Click
        Dim ps() As Process
        ps = Process.GetProcesses()

        Dim p As Process
        For Each p In ps
            'プロセスの名前
            Dim nm As String = p.ProcessName
            If nm = "mitevik" Then
                Stop
            End If


            Console.WriteLine(nm)
        Next
    End Sub

    ''' <summary>
    ''' Stops every running mitevik process, the same step that DnLoad_sys performs before replacing
    ''' the executable.
    ''' </summary>
    Private Sub BT4_Click(sender As Object, e As EventArgs) Handles BT4.Click
        Dim ps() As Process
        ps = Process.GetProcessesByName("mitevik")

        Dim p As Process
        For Each p In ps
            p.Kill()
        Next
    End Sub
End Class
