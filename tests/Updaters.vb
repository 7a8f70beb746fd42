''' <summary>marucvup updates mitevik and marusvup updates cyvaren, each from usersystem.</summary>
<TestFixture>
Public Class Updaters
    Private Shared Function Open(updater As String) As Form
        ' The CType gives the If operator a common result type, because the two maruv classes
        ' share only Form as a base.
        Dim f As Form = If(updater = "marucvup", CType(New marucvup.maruv, Form), New marusvup.maruv)
        f.Show()
        ' DoEvents lets the form's pending Load and Shown work run before callers read its
        ' controls.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Runs 実行 in folder (Driver) and waits for the program that it starts, if any, to show its menu.</summary>
    Private Shared Function Child(updater As String, folder As String) As String
        ' Output lines arrive on a thread-pool thread while this method polls from the test
        ' thread, so every access to the builder is under SyncLock.
        Dim out As New Text.StringBuilder
        Dim p As New Process With {.StartInfo = Driver.Child(updater, folder)}
        AddHandler p.OutputDataReceived, Sub(s, e)
                                             SyncLock out
                                                 out.AppendLine(e.Data)
                                             End SyncLock
                                         End Sub
        p.Start()
        ' BeginOutputReadLine throws unless the StartInfo from Driver.Child redirects standard
        ' output, so that is a precondition here.
        p.BeginOutputReadLine()
        ' The Boolean result is ignored, so if 実行 hangs past 60 seconds the method still goes on
        ' to poll and kill.
        p.WaitForExit(60000)
        Dim waited = Stopwatch.StartNew()
        ' This polls every 200 ms for at most 30 seconds. It stops early when the success text
        ' never appeared, since no program was launched, or once the menu trace appears.
        Do While waited.ElapsedMilliseconds < 30000
            SyncLock out
                ' Nothing was started, or it has entered the Shown handler that Driver traces.
                If Not out.ToString().Contains("バージョンアップは終了しました。") OrElse out.ToString().Contains("ENTER: ") Then Exit Do
            End SyncLock
            Threading.Thread.Sleep(200)
        Loop
        ' pkill -f matches full command lines, so every process started from this folder,
        ' including 実行 and the program it launched, is killed even after a timeout.
        Process.Start("pkill", "-f """ & folder & """").WaitForExit()
        SyncLock out
            Return out.ToString()
        End SyncLock
    End Function

    <TestCase("marucvup", "Ver 1.08  (23/12/14) へアップデートします")>
    <TestCase("marusvup", "Ver 1.09  (23/12/16) へアップデートします")>
    Public Sub OpeningShowsTheServersVersion(updater As String, expected As String)
        Using f = Open(updater)
            Assert.That(f.Controls.Find("LB1", True)(0).Text, [Is].EqualTo(expected))
        End Using
    End Sub

    <TestCase("marucvup", "mitevik", "1", "honicdoc.pdf", "honicbk.exe", "mitevik.cmenu:cmenu_Shown")>
    <TestCase("marusvup", "cyvaren", "2", "honisdoc.pdf", "honisbk.exe", "cyvaren.smenu:smenu_Shown")>
    Public Sub UploadThenUpdate(updater As String, program As String, n As String, doc As String, backup As String, menu As String)
        ' The expected bytes are read before the upload, so the database columns and the updated
        ' files can be compared with them afterwards.
        Dim exe = File.ReadAllBytes(Path.Combine(Setup.Folder(program), program & ".exe"))
        Dim help = File.ReadAllBytes(Path.Combine(Setup.Folder(program), doc))
        Using f = Open(updater)
            Ui.Answer(DialogResult.OK)
            CType(f.Controls.Find("CmdUP", True)(0), Button).PerformClick()
        End Using
        ' n picks the column pair, so dlsystem1 and helpdoc1 are used for mitevik and dlsystem2
        ' and helpdoc2 for cyvaren.
        Assert.That(Db.Value("giveid", "SELECT dlsystem" & n & " FROM usersystem"), [Is].EqualTo(exe))
        Assert.That(Db.Value("giveid", "SELECT helpdoc" & n & " FROM usersystem"), [Is].EqualTo(help))

        ' 実行 in a copy of the folder that holds an older build of the program. The mitevik that
        ' it starts finds the ID bound to this machine, so it claims none.
        If program = "mitevik" Then Mv.Kankyou(Mv.Bound())
        Dim copy = Path.Combine(Setup.Work, "update-" & program)
        My.Computer.FileSystem.CopyDirectory(Setup.Folder(program), copy, True)
        ' Replacing the exe with known text and deleting the help file lets the assertions prove
        ' three things: the old exe moved to the backup name, the new exe was written, and the
        ' help file was recreated.
        File.WriteAllText(Path.Combine(copy, program & ".exe"), "older build")
        File.Delete(Path.Combine(copy, doc))
        Dim out = Child(updater, copy)
        Assert.That(out, Does.Contain("バージョンアップは終了しました。"))
        Assert.That(File.ReadAllText(Path.Combine(copy, backup)), [Is].EqualTo("older build"))
        Assert.That(File.ReadAllBytes(Path.Combine(copy, program & ".exe")), [Is].EqualTo(exe))
        Assert.That(File.ReadAllBytes(Path.Combine(copy, doc)), [Is].EqualTo(help))
        Assert.That(out, Does.Contain("ENTER: " & menu), "the updated program shows its menu")
    End Sub

    <TestCase("marucvup", "mitevik", "honicdoc.pdf", "honicbk.exe", False)>
    <TestCase("marusvup", "cyvaren", "honisdoc.pdf", "honisbk.exe", False)>
    <TestCase("marucvup", "mitevik", "honicdoc.pdf", "honicbk.exe", True)>
    <TestCase("marusvup", "cyvaren", "honisdoc.pdf", "honisbk.exe", True)>
    Public Sub NoRowOrNothingUploadedLeavesTheFolderAsItWas(updater As String, program As String, doc As String, backup As String, versionsOnly As Boolean)
        Dim folder = Path.Combine(Setup.Work, "norow-" & program)
        My.Computer.FileSystem.CopyDirectory(Setup.Folder(program), folder, True)
        File.WriteAllText(Path.Combine(folder, program & ".exe"), "installed build")
        File.WriteAllText(Path.Combine(folder, backup), "earlier backup")
        File.WriteAllText(Path.Combine(folder, doc), "installed help")
        ' The single existing row is kept so Finally can restore it whatever Child does, leaving
        ' later tests with the original data.
        Dim row = Db.Query("giveid", "SELECT * FROM usersystem").Rows(0)
        Dim out As String
        Try
            Db.Query("giveid", "DELETE FROM usersystem")
            ' A row whose exe and help columns are still NULL, as before the first upload.
            If versionsOnly Then Db.Query("giveid", "INSERT INTO usersystem (maruversion1, maruversion2) VALUES (108, 109)")
            out = Child(updater, folder)
        Finally
            Db.Query("giveid", "DELETE FROM usersystem")
            Dim names = row.Table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList()
            ' The parameters are passed as a flat array of name and value pairs, one "@column"
            ' name followed by its value, in the same column order as the INSERT list.
            Db.Query("giveid", "INSERT INTO usersystem (" & String.Join(",", names) & ") VALUES (@" & String.Join(",@", names) & ")",
                     names.SelectMany(Function(c) {"@" & c, row(c)}).ToArray())
        End Try
        ' out is set only inside Try, so if Child throws, the restore still runs and the exception
        ' skips these asserts.
        Assert.That(out, Does.Contain("MSGBOX エラー|通信ERRまたはIDの不正").And.Not.Contain("バージョンアップは終了しました。"))
        ' The three files must keep the exact text written above, so nothing may be moved,
        ' replaced or deleted.
        Assert.That({program & ".exe", backup, doc}.Select(Function(f) File.ReadAllText(Path.Combine(folder, f))), [Is].EqualTo({"installed build", "earlier backup", "installed help"}))
    End Sub
End Class
