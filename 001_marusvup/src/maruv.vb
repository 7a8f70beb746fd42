Imports System.Data.SqlClient   'SQL
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.VisualBasic.FileSystem  'File関連
Imports System.Security.Permissions


''' <summary>
''' Form that moves the cyvaren.exe program and the honisdoc.pdf document between this folder and
''' the usersystem table. Load reads the settings file and builds the connection string first. The
''' update button then downloads both files and overwrites the local copies, and the upload button
''' pushes the local copies back to the table.
''' </summary>
Public Class maruv
    ''' <summary>
    ''' The fields from here down to FirstLoad are filled only by KanriRead, in the fixed order that
    ''' KANKYOU.REC stores them.
    ''' </summary>
    Dim DnLoadCnt As Integer          'ダウンロード回数
    Dim ipadd1 As Short       'IP1
    Dim ipadd2 As Short       'IP2
    Dim ipadd3 As Short       'IP3
    Dim ipadd4 As Short       'IP4
    Dim ReadTime As Byte
    Dim UserCode As String
    Dim Dbkubun As String     '東西
    Public kaijokey1 As Boolean               'Boolean
    Public kaijokey2 As String

    Dim FirstLoad As Boolean        '1度目のLOAD(初回ログイン)
    ''' <summary>
    ''' Built once by ConnectSet during Load. Every SQL method reads it, so none of them works
    ''' before Load has run.
    ''' </summary>
    Dim ConnectMojiA As String       'Uploadproc 時利用する

    ''' <summary>
    ''' Shared buffer: DnLoad_sys fills it and then DnLoad_doc replaces it, so it only ever holds
    ''' the most recently downloaded file.
    ''' </summary>
    Dim PFdatax() As Byte            '書込材料
    ''' <summary>
    ''' Only reachable once CK1 is ticked. DnLoad_doc runs even if DnLoad_sys returned False,
    ''' because And does not short-circuit. The new exe is started only when both downloads report
    ''' True.
    ''' </summary>
    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim msg As Boolean
        Dim effile As String
        effile = IO.Path.Combine(My.Application.Info.DirectoryPath, "cyvaren.exe")
        msg = DnLoad_sys()
        msg = DnLoad_doc() And msg
        If msg Then
            msg = MsgBox("バージョンアップは終了しました。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "処理結果")
            Call System.Diagnostics.Process.Start(effile)
        End If
        ' End stops the whole application right after the form closes, so nothing runs after an
        ' update.
        Me.Close()
        End
    End Sub

    Private Sub maruv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KanriRead()             'kanri読み込み

        Call ConnectSet()        '各メソッドに使用する接続の元ネタを作る（これは情報量の違いで一秒が掛からない）
    End Sub

    ''' <summary>
    ''' Moves the current exe aside to honisbk.exe so ExeSysSave can create a fresh file under the
    ''' original name.
    ''' </summary>
    Private Sub Renamesyori()
        Dim OldFile As String
        Dim NewFile As String
        Dim Bkfilename As String

        OldFile = My.Application.Info.DirectoryPath + "\cyvaren.exe"        'Renameするもの
        NewFile = My.Application.Info.DirectoryPath + "\honisbk.exe"        'Renameするもの
        Bkfilename = "honisbk.exe"                   'Renameで消されそうな場所

        '------Delete（防備）-------
        If File.Exists(NewFile) Then          '存在すれば
            ' Clears any backup left by an earlier run, because renaming onto an existing file
            ' name fails.
            My.Computer.FileSystem.DeleteFile(NewFile)
        End If
        '------変更　------

        My.Computer.FileSystem.RenameFile(OldFile, Bkfilename) '変更
    End Sub
    ''' <summary>
    ''' Deletes the old PDF so that ExeDocSave writes into a new, empty file and no bytes from a
    ''' longer old document remain past the new end.
    ''' </summary>
    Private Sub DocKillSyori()
        Dim NewFile As String

        NewFile = My.Application.Info.DirectoryPath + "\honisdoc.pdf"        'Renameするもの

        '------Delete（防備）-------
        If File.Exists(NewFile) Then          '存在すれば
            My.Computer.FileSystem.DeleteFile(NewFile)
        End If
    End Sub
    Public Sub KanriRead()          'IP・重要
        Dim ch As Integer
        Dim Fname As String

        ' FreeFile gives a file number not in use. The FileClose below releases that number in
        ' case it is somehow still open.
        ch = FreeFile()

        On Error GoTo ERR_PT

        Fname = My.Application.Info.DirectoryPath & "\KANKYOU.REC"
        FileClose(ch)
        FileOpen(ch, Fname, OpenMode.Input)
        ' Input reads delimited values one after another, so the variable order must match the
        ' writer of KANKYOU.REC. Swapping two lines would put values into the wrong fields or
        ' raise a conversion error.
        Input(ch, DnLoadCnt) : Input(ch, ipadd1) : Input(ch, ipadd2)
        Input(ch, ipadd3) : Input(ch, ipadd4)
        Input(ch, UserCode) : Input(ch, Dbkubun)
        Input(ch, ReadTime) : Input(ch, kaijokey1)
        Input(ch, kaijokey2) : Input(ch, FirstLoad)
        FileClose(ch)

        Exit Sub
' On a missing or malformed file, any field not yet read keeps its default. With the IP parts
' still 0, ConnectSet builds the server 0.0.0.0.
ERR_PT:
        Dim msg As Short
        msg = MsgBox("データが不正です！(KANRIREAD)" & vbCrLf & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "エラー")
        FileClose(ch)
    End Sub
    Public Sub ConnectSet()
        Dim ConnectMoji As String
        Dim ConcatIP As String
        Dim ConcatIPB As String

        ' All four parts at 255 act as a marker: a fixed named server is used instead of an
        ' address.
        If ipadd1 = 255 And ipadd2 = 255 And ipadd3 = 255 And ipadd4 = 255 Then
            ConcatIPB = "dbserver.example\SQLEXPRESS"
        Else
            ConcatIP = ipadd1 & "." & ipadd2 & "." & ipadd3 & "." & ipadd4
            ConcatIPB = ConcatIP & "\SQLEXPRESS,1433"
        End If
        ConnectMoji = ""
        ConnectMoji = "Server=" & ConcatIPB & ";"
        ' The account is a setting of marusvup.exe.config, not part of the program.
        Dim Settei = Configuration.ConfigurationManager.OpenExeConfiguration(Reflection.Assembly.GetExecutingAssembly().Location).AppSettings.Settings
        ' User and password come from the appSettings of this executable's own .config file,
        ' looked up by the keys DbUser and DbPassword.
        ConnectMoji = ConnectMoji & "User ID=" & Settei("DbUser").Value & ";"
        ConnectMoji = ConnectMoji & "Password=" & Settei("DbPassword").Value & ";"
        ConnectMoji = ConnectMoji & "Initial Catalog=giveid"
        ConnectMojiA = ConnectMoji

    End Sub
    ''' <summary>
    ''' Reads the whole local exe into memory and stores it in dlsystem2. The UPDATE has no WHERE
    ''' clause, so it writes to every row of usersystem.
    ''' </summary>
    Public Sub UpLoad_sys()           'SQL書込
        Dim Str_SFD As String      'uvファイルkey

        'File
        Str_SFD = My.Application.Info.DirectoryPath + "\cyvaren.exe"
        'ByteImageのIMGデータを配列にセットする
        'パスからファイル情報を読込みStreamを作成する。
        'FileStream は書庫にもよる
        Dim fs As New FileStream(Str_SFD, FileMode.Open, FileAccess.Read)

        'FileStreamから読込む変数を作成する
        Dim Data_bin As Byte() = New Byte(fs.Length - 1) {}

        '変数にファイル情報を入れる 
        fs.Read(Data_bin, 0, Data_bin.Length)

        'ファイルを閉じる
        fs.Close()
        '書込考え方（員数が多い）

        Dim sqlQuery As String

        sqlQuery = "UPDATE usersystem SET dlsystem2= @pic"   'データ中にSystemDataを書いたのは（書込時に隣のimgデータに書く為の警告）

        Using conn As New SqlConnection(ConnectMojiA)
            Dim cmd As SqlCommand = New SqlCommand(sqlQuery, conn)
            ' The parameter size is set to the exact file length, so the whole byte array is sent.
            cmd.Parameters.Add("@pic", SqlDbType.Binary, Data_bin.Length).Value = Data_bin
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    ''' <summary>
    ''' Same flow as UpLoad_sys, but for the PDF and the helpdoc2 column.
    ''' </summary>
    Public Sub UpLoad_doc()           'SQL書込
        Dim Str_SFD As String      'uvファイルkey

        'File
        Str_SFD = My.Application.Info.DirectoryPath + "\honisdoc.pdf"
        'ByteImageのIMGデータを配列にセットする
        'パスからファイル情報を読込みStreamを作成する。
        'FileStream は書庫にもよる
        Dim fs As New FileStream(Str_SFD, FileMode.Open, FileAccess.Read)

        'FileStreamから読込む変数を作成する
        Dim Data_bin As Byte() = New Byte(fs.Length - 1) {}

        '変数にファイル情報を入れる 
        fs.Read(Data_bin, 0, Data_bin.Length)

        'ファイルを閉じる
        fs.Close()
        '書込考え方（員数が多い）

        Dim sqlQuery As String

        sqlQuery = "UPDATE usersystem SET helpdoc2= @pic"   'データ中にSystemDataを書いたのは（書込時に隣のimgデータに書く為の警告）

        Using conn As New SqlConnection(ConnectMojiA)
            Dim cmd As SqlCommand = New SqlCommand(sqlQuery, conn)
            cmd.Parameters.Add("@pic", SqlDbType.Binary, Data_bin.Length).Value = Data_bin
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    ''' <summary>
    ''' Reads dlsystem2 from the first row returned. An empty table or a NULL value shows the error
    ''' and returns False before anything local is touched.
    ''' </summary>
    Public Function DnLoad_sys() As Boolean      'SQL読込
        Dim Connection As New SqlConnection()
        Dim msg As Long
        DnLoad_sys = False                  '初期化
        Dim CmdText As String = "SELECT dlsystem2 FROM usersystem"
        Connection.ConnectionString = ConnectMojiA
        Dim Command As New SqlCommand(CmdText, Connection)        'コマンドのインスタンスを生成
        Dim Adapter As New SqlDataAdapter(Command)                'アダプタのインスタンスを生成
        Dim DS As New DataSet()                                   'データセットオブジェクトのインスタンスを生成
        ' Fill opens and closes the connection itself, so no Open call is needed.
        Adapter.Fill(DS)                                          'SQLの実行とデータアダプタのFillメソッドによるデータセットへの格納
        '書込パート

        If DS.Tables(0).Rows.Count < 1 OrElse IsDBNull(DS.Tables(0).Rows(0).Item("dlsystem2")) Then
            msg = MsgBox("通信ERRまたはIDの不正", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "エラー")
            Exit Function
        Else
            PFdatax = DS.Tables(0).Rows(0).Item("dlsystem2")
        End If

        ' Every running cyvaren instance is ended so the exe file can be renamed and rewritten.
        Dim CurrentProcess() As Process = Process.GetProcessesByName("cyvaren")
        For Each Processx As Process In CurrentProcess
            Processx.Kill()
        Next

        Call System.Windows.Forms.Application.DoEvents()
        Renamesyori()          '削除系
        ' The result of ExeSysSave is overwritten just below, so True comes back whenever the row
        ' held data.
        DnLoad_sys = ExeSysSave(PFdatax)                'メソッド駆動！！

        Connection.Close()
        Connection.Dispose()

        DnLoad_sys = True
    End Function
    ''' <summary>
    ''' Same flow as DnLoad_sys for helpdoc2, but no process is stopped. DocKillSyori deletes the
    ''' PDF instead of renaming it.
    ''' </summary>
    Public Function DnLoad_doc() As Boolean      'SQL読込
        Dim Connection As New SqlConnection()
        Dim msg As Long
        DnLoad_doc = False                  '初期化
        Dim CmdText As String = "SELECT helpdoc2 FROM usersystem"
        Connection.ConnectionString = ConnectMojiA
        Dim Command As New SqlCommand(CmdText, Connection)        'コマンドのインスタンスを生成
        Dim Adapter As New SqlDataAdapter(Command)                'アダプタのインスタンスを生成
        Dim DS As New DataSet()                                   'データセットオブジェクトのインスタンスを生成
        Adapter.Fill(DS)                                          'SQLの実行とデータアダプタのFillメソッドによるデータセットへの格納
        '書込パート

        If DS.Tables(0).Rows.Count < 1 OrElse IsDBNull(DS.Tables(0).Rows(0).Item("helpdoc2")) Then
            msg = MsgBox("通信ERRまたはIDの不正", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "エラー")
            Exit Function
        Else
            PFdatax = DS.Tables(0).Rows(0).Item("helpdoc2")
        End If

        Call System.Windows.Forms.Application.DoEvents()
        DocKillSyori()          '削除系
        DnLoad_doc = ExeDocSave(PFdatax)                'メソッド駆動！！

        Connection.Close()
        Connection.Dispose()

        DnLoad_doc = True
    End Function
    ''' <summary>
    ''' Writes the bytes into a new cyvaren.exe at the path that Renamesyori has just freed.
    ''' </summary>
    Private Function ExeSysSave(ByVal getbyte As Byte()) As Boolean
        Dim Str_SFD As String      'uvファイルkey
        Dim ch As Integer                 'ファイル書込
        Str_SFD = My.Application.Info.DirectoryPath + "\cyvaren.exe"

        ch = FreeFile()
        'かきこむファイル
        FileOpen(ch, Str_SFD, OpenMode.Binary)
        'FilePut入愚
        FilePut(ch, getbyte)
        '書込をとめる！
        FileClose(ch)

        ExeSysSave = True

    End Function
    Private Function ExeDocSave(ByVal getbyte As Byte()) As Boolean
        Dim Str_SFD As String      'uvファイルkey
        Dim ch As Integer                 'ファイル書込
        Str_SFD = My.Application.Info.DirectoryPath + "\honisdoc.pdf"

        ch = FreeFile()
        'かきこむファイル
        FileOpen(ch, Str_SFD, OpenMode.Binary)
        'FilePut入愚
        FilePut(ch, getbyte)
        '書込をとめる！
        FileClose(ch)

        ExeDocSave = True

    End Function

    ''' <summary>
    ''' Sends the local exe and then the PDF. An exception from either, such as a missing file,
    ''' stops before the message appears.
    ''' </summary>
    Private Sub CmdUP_Click(sender As Object, e As EventArgs) Handles CmdUP.Click
        UpLoad_sys()                   'アップロードする(shainseat)
        UpLoad_doc()                   'アップロードする(shainseat)

        MsgBox("アップロードしました。")
    End Sub

    ''' <summary>
    ''' Fills the label LB1 from the first row's version number and update stamp. It returns without
    ''' changing the label when the table is empty.
    ''' </summary>
    Public Function VersionCheck() As Boolean            'バージョン確認（FormEvent）
        VersionCheck = False


        Dim Connection As New SqlConnection()
        Dim ConnectMojix As String
        Dim CmdText As String
        Dim Command As SqlCommand
        Dim Adapter As SqlDataAdapter
        Dim DS As DataSet
        Dim maruversion2 As Short
        Dim lastupdate2 As String
        Dim lastupdate22 As String
        Dim vup As String
        ConnectMojix = ConnectMojiA
        Connection.ConnectionString = ConnectMojix
        CmdText = "SELECT maruversion2,lastupdate2 FROM usersystem"
        Command = New SqlCommand(CmdText, Connection)
        Adapter = New SqlDataAdapter(Command)
        DS = New DataSet()
        Adapter.Fill(DS)
        '書込パート

        If DS.Tables(0).Rows.Count < 1 Then
            Exit Function
        Else
            maruversion2 = DS.Tables(0).Rows(0).Item("maruversion2")
            lastupdate2 = DS.Tables(0).Rows(0).Item("lastupdate2").ToString
            lastupdate22 = DtDTHyo(lastupdate2)

            ' The stored version is a whole number in hundredths: 105 shows as 1.05, 120 as 1.2,
            ' and 100 as 1.
            vup = Format(maruversion2 / 100, "0.##")
            LB1.Text = "Ver " & vup & "  (" & lastupdate22 & ") へアップデートします"

        End If

        Connection.Close()
        Connection.Dispose()

    End Function
    ''' <summary>
    ''' Splits a six-character value into pairs with slashes, so 123456 becomes 12/34/56. Any other
    ''' length, including an empty value, comes back unchanged.
    ''' </summary>
    Public Function DtDTHyo(ByVal d1 As String) As String
        Dim d3 As String
        DtDTHyo = ""
        If Len(d1) <> 6 Then            '６桁出ない場合はそのまま返す
            DtDTHyo = d1
        Else
            d3 = Strings.Left(d1, 2) & "/" & Mid(d1, 3, 2) & "/" & Mid(d1, 5, 2)
            DtDTHyo = d3
        End If

    End Function

    ''' <summary>
    ''' The update button is enabled only while this box is ticked.
    ''' </summary>
    Private Sub CK1_CheckedChanged(sender As Object, e As EventArgs) Handles CK1.CheckedChanged
        If CK1.Checked = True Then
            CmdU.Enabled = True
        Else
            CmdU.Enabled = False
        End If
    End Sub

    Private Sub maruv_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' DoEvents lets the form finish painting before the blocking query in VersionCheck runs.
        Call System.Windows.Forms.Application.DoEvents()
        VersionCheck()
    End Sub
    ''' <summary>
    ''' Lists every process name on the console. Stop breaks into the debugger when the name mitevik
    ''' is seen.
    ''' </summary>
    Private Sub BT3_Click(sender As Object, e As EventArgs) Handles BT3.Click
        Dim processes As Process()
        processes = Process.GetProcesses()
        For Each p As Process In processes
            Dim name As String
            name = p.ProcessName

            If name = "mitevik" Then
                Stop
            End If
            Console.WriteLine(name)
        Next
    End Sub
    ''' <summary>
    ''' Does the same process shutdown that DnLoad_sys performs, but without downloading anything.
    ''' </summary>
    Private Sub BT4_Click(sender As Object, e As EventArgs) Handles BT4.Click
        Dim CurrentProcess() As Process = Process.GetProcessesByName("cyvaren")
        For Each Processx As Process In CurrentProcess
            Processx.Kill()
        Next
    End Sub
End Class
