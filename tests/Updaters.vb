''' <summary>marucvup updates mitevik and marusvup updates cyvaren, each from usersystem.</summary>
<TestFixture>
Public Class Updaters
    Private Shared Function Open(updater As String) As Form
        Dim f As Form = If(updater = "marucvup", CType(New marucvup.maruv, Form), New marusvup.maruv)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Child(updater As String, folder As String) As String
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & GetType(Driver).Assembly.Location & """ " & updater & " """ & folder & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        p.WaitForExit(60000)
        Process.Start("pkill", "-f """ & folder & """").WaitForExit()
        Return p.StandardOutput.ReadToEnd()
    End Function

    <TestCase("marucvup", "Ver 1.08  (23/12/14) へアップデートします")>
    <TestCase("marusvup", "Ver 1.09  (23/12/16) へアップデートします")>
    Public Sub OpeningShowsTheServersVersion(updater As String, expected As String)
        Using f = Open(updater)
            Assert.That(f.Controls.Find("LB1", True)(0).Text, [Is].EqualTo(expected))
        End Using
    End Sub

    <TestCase("marucvup", "mitevik", "1", "honicdoc.pdf", "honicbk.exe")>
    <TestCase("marusvup", "cyvaren", "2", "honisdoc.pdf", "honisbk.exe")>
    Public Sub UploadThenUpdate(updater As String, program As String, n As String, doc As String, backup As String)
        Dim exe = File.ReadAllBytes(Path.Combine(Setup.Folder(program), program & ".exe"))
        Dim help = File.ReadAllBytes(Path.Combine(Setup.Folder(program), doc))
        Using f = Open(updater)
            Ui.Answer(DialogResult.OK)
            CType(f.Controls.Find("CmdUP", True)(0), Button).PerformClick()
        End Using
        Assert.That(Db.Value("giveid", "SELECT dlsystem" & n & " FROM usersystem"), [Is].EqualTo(exe))
        Assert.That(Db.Value("giveid", "SELECT helpdoc" & n & " FROM usersystem"), [Is].EqualTo(help))

        ' 実行 in a copy of the folder that holds an older build of the program.
        Dim copy = Path.Combine(Setup.Work, "update-" & program)
        My.Computer.FileSystem.CopyDirectory(Setup.Folder(program), copy, True)
        File.WriteAllText(Path.Combine(copy, program & ".exe"), "older build")
        File.Delete(Path.Combine(copy, doc))
        Dim out = Child(updater, copy)
        Assert.That(out, Does.Contain("バージョンアップは終了しました。"))
        Assert.That(File.ReadAllText(Path.Combine(copy, backup)), [Is].EqualTo("older build"))
        Assert.That(File.ReadAllBytes(Path.Combine(copy, program & ".exe")), [Is].EqualTo(exe))
        Assert.That(File.ReadAllBytes(Path.Combine(copy, doc)), [Is].EqualTo(help))
    End Sub
End Class
