''' <summary>
''' cyvaren's display screen (main) steered as mitevik's control screen steers it: a command and
''' its columns written into trial003's usersg row, then the wait for cmdno to go back to 0.
''' </summary>
<TestFixture>
Public Class CyvarenDisplay
    ''' <summary>
    ''' Starts the display from the menu with data newer than the last download (the download comes
    ''' first), runs steer in it, then writes 895 and lets the display's own timer close it.
    ''' </summary>
    Private Shared Sub Play(steer As Action(Of Form), Optional key1 As Boolean = True, Optional key2 As String = "無")
        ' Read time 1 gives the display's command timer 100 ms; the first test checks this and
        ' that read time 3 gives 300.
        Cyv.Kankyou(readTime:=1, key1:=key1, key2:=key2)
        ' Kept so the form's disposal can be checked after the menu is gone.
        Dim stage As Form = Nothing
        Using m As cyvaren.smenu = Cyv.Menu()
            ' Two OK answers for the download's boxes, then the display; close False leaves the
            ' display to close itself.
            Ui.Answer(DialogResult.OK, DialogResult.OK, Cyv.Dialog(
                Sub(f)
                    stage = f
                    Try
                        ' cmdno reads 777 once the display is up, before any command is sent.
                        Assert.That(Cyv.Cmd(), [Is].EqualTo(777), "ready")
                        steer(f)
                    Finally
                        ' 895 is written even when steer fails, so the display still closes
                        ' itself; a display already closed by the test is left alone.
                        If Not f.IsDisposed Then Db.Query("givedat01", "UPDATE usersg SET cmdno=895 WHERE userid=@id", "@id", Cyv.Id)
                    End Try
                End Sub, close:=False))
            m.StartItem.PerformClick()
        End Using
        ' A failure kept inside the display is reported before the checks below.
        Cyv.Rethrow()
        Assert.That(stage.IsDisposed, [Is].True, "closed")
        ' Once the display has closed, cmdno reads 999.
        Assert.That(Cyv.Cmd(), [Is].EqualTo(999), "closed")
        Assert.That(Ui.Messages.Count, [Is].EqualTo(2), "only the download's boxes: " & String.Join(" / ", Ui.Messages))
        ' No form from the program's assembly may stay open, phrase and face windows included.
        Assert.That(Application.OpenForms.OfType(Of Form).Where(Function(x) x.GetType().Assembly Is GetType(cyvaren.main).Assembly), [Is].Empty)
    End Sub

    ''' <summary>Writes command c with its columns (name, value pairs) and waits until it is answered.</summary>
    Private Shared Sub Send(c As Integer, ParamArray cols() As Object)
        ' Parameters always include @c and @id; each column adds one more.
        Dim sets = "", p As New List(Of Object) From {"@c", c, "@id", Cyv.Id}
        ' Columns come in pairs: Send(20, "chaww", 150, "chahh", 200) builds "SET
        ' chaww=@chaww,chahh=@chahh,cmdno=@c". An odd count runs past the end of the array.
        For i = 0 To cols.Length - 1 Step 2
            sets &= cols(i) & "=@" & cols(i) & ","
            p.AddRange({"@" & cols(i), cols(i + 1)})
        Next
        ' Columns and cmdno change in one statement, so the display never sees the command with
        ' the old columns.
        Db.Query("givedat01", "UPDATE usersg SET " & sets & "cmdno=@c WHERE userid=@id", p.ToArray())
        ' Waits up to 10 s for cmdno to move off c; the answer must then be 0.
        Cyv.Pump(Function() Cyv.Cmd() <> c)
        Assert.That(Cyv.Cmd(), [Is].EqualTo(0), "answer to " & c)
    End Sub

    Private Shared Function Open(Of T As Form)() As T
        ' Nothing when no such form is open; SingleOrDefault throws if two are open.
        Return Application.OpenForms.OfType(Of T)().SingleOrDefault()
    End Function

    Private Shared Function Row(col As String) As Integer
        ' The column name goes into the SQL text as given; only the user ID is a parameter.
        Return CInt(Db.Value("givedat01", "SELECT " & col & " FROM usersg WHERE userid=@id", "@id", Cyv.Id))
    End Function

    <Test>
    Public Sub OpeningWritesTheStageAndShowsTheCharacter()
        ' Prepare first makes the rows final before the edit below; Play's own call is then
        ' skipped.
        Cyv.Prepare()
        ' Base sizes still 0 take the sizes of the pictures shown.
        Db.Query("givedat01", "UPDATE usersg SET chano=2, chaxx=10, chayy=20, chaww=0, chahh=0, manno=3, manww=0, manhh=0 WHERE userid=@id", "@id", Cyv.Id)
        Play(Sub(x)
                 Dim f As cyvaren.main = x
                 Dim w = Screen.PrimaryScreen.Bounds.Width, h = Screen.PrimaryScreen.Bounds.Height
                 Assert.That(f.Bounds, [Is].EqualTo(New Rectangle(0, 0, w, h)))
                 Assert.That(f.TransparencyKey, [Is].EqualTo(Color.FromArgb(0, 0, 1)))
                 ' On opening, the display writes its bounds and the screen size back into the
                 ' row.
                 Assert.That({Row("mainxx"), Row("mainyy"), Row("mainww"), Row("mainhh"), Row("gamww"), Row("gamhh")}, [Is].EqualTo({0, 0, w, h, w, h}))
                 ' chano k shows row 101+k and manno k row 201+k: chano 2 gives row 103 at 42×62,
                 ' manno 3 gives row 204 at 23×33.
                 Assert.That({Row("chaww"), Row("chahh"), Row("manww"), Row("manhh")}, [Is].EqualTo({42, 62, 23, 33}))
                 Assert.That(f.ChaPicture.Bounds, [Is].EqualTo(New Rectangle(10, 20, 42, 62)))
                 Assert.That(f.ChaPicture.Image.Size, [Is].EqualTo(New Size(42, 62)))
                 Assert.That(f.CmdTimer.Interval, [Is].EqualTo(100))
                 Send(820, "readtime", 3)
                 ' Command 820 with read time 3 sets the interval to 3 × 100 ms.
                 Assert.That(f.CmdTimer.Interval, [Is].EqualTo(300))
             End Sub)
    End Sub

    <Test>
    Public Sub MoveAndCharacterChange()
        Play(Sub(x)
                 Dim f As cyvaren.main = x
                 Send(30, "chano", 5)
                 ' chano 5 is row 106, at 45×65.
                 Assert.That(f.ChaPicture.Image.Size, [Is].EqualTo(New Size(45, 65)))
                 Send(120, "talktxt", "hello", "talkxx", 300, "talkyy", 500)
                 ' Command 10 moves the character and the other windows; the open phrase window
                 ' follows talkxx and talkyy.
                 Send(10, "chaxx", 100, "chayy", 50, "talkxx", 320, "talkyy", 520, "kaoxx", 0, "kaoyy", 0, "manxx", 0, "manyy", 0)
                 Assert.That(f.ChaPicture.Location, [Is].EqualTo(New Point(100, 50)))
                 Assert.That(Open(Of cyvaren.mtalk)().Location, [Is].EqualTo(New Point(320, 520)), "the open phrase moves along")
                 Send(20, "chaww", 150, "chahh", 200)
                 Assert.That(f.ChaPicture.Size, [Is].EqualTo(New Size(150, 200)))
                 ' Command 32 hides the character; command 30 with a new chano shows it again.
                 Send(32)
                 Assert.That(f.ChaPicture.Visible, [Is].False)
                 Send(30, "chano", 6)
                 Assert.That(f.ChaPicture.Visible, [Is].True)
             End Sub)
    End Sub

    <Test>
    Public Sub PhraseWithItsVoice()
        Dim mci = Cyv.Log("mci.log").Length, sapi = Cyv.Log("sapi.log").Length
        Dim texts As New List(Of String)
        Play(Sub(x)
                 Dim f As cyvaren.main = x
                 ' talksyu 0: the downloaded voice00.wav at sndvol; talkhyo1 0: text and voice.
                 Send(100, "talkno", 0, "talkhyo1", 0, "talksyu", 0, "sndvol", 7, "talkxx", 30, "talkyy", 600, "talkfontbold", 1, "talktm", 30)
                 Dim t = Open(Of cyvaren.mtalk)()
                 texts.Add(t.LBTALK.Text)
                 Assert.That(t.Location, [Is].EqualTo(New Point(30, 600)))
                 Assert.That(t.LBTALK.Font.Bold, [Is].True)
                 ' talksyu 1: the computer voice at pcsndvol and pcsndspeed; talkhyo1 2: voice only.
                 Send(100, "talkno", 1, "talkhyo1", 2, "talksyu", 1, "pcsndvol", 9, "pcsndspeed", 10)
                 texts.Add(Open(Of cyvaren.mtalk)().LBTALK.Text)
                 ' talkhyo1 1: text only.
                 Send(100, "talkno", 2, "talkhyo1", 1)
                 texts.Add(Open(Of cyvaren.mtalk)().LBTALK.Text)
                 ' pcsndvol 5 appears in the log below as 50, and 9 as 90.
                 Send(122, "talktxt", "free words", "pcsndvol", 5, "pcsndspeed", 5)
                 ' Command 124 plays mk1.wav at sndvol 3, logged as volume 300; sndvol 7 gave 700
                 ' above.
                 Send(124, "sndvol", 3)
             End Sub)
        ' The voice-only phrase leaves the label at its earlier text, "phrase 1", while the log
        ' shows "phrase 2" spoken.
        Assert.That(texts, [Is].EqualTo({"phrase 1", "phrase 1", "phrase 3"}))
        Dim dir = Setup.Folder("cyvaren")
        Assert.That(Cyv.Log("mci.log").Skip(mci), [Is].EqualTo({
            "Open """ & Path.Combine(dir, "voice00.wav") & """ alias MySound type mpegvideo", "setaudio MySound volume to 700", "play MySound",
            "stop MySound", "close MySound",
            "Open """ & Path.Combine(dir, "mk1.wav") & """ alias MySound type mpegvideo", "setaudio MySound volume to 300", "play MySound",
            "stop MySound", "close MySound"}))
        Assert.That(File.ReadAllBytes(Path.Combine(dir, "mk1.wav")), [Is].EqualTo(Cyv.Wav()), "the recorded voice of usergam 501")
        Assert.That(Cyv.Log("sapi.log").Skip(sapi), [Is].EqualTo({
            "eSpeak NG Japanese" & vbTab & "90" & vbTab & "8" & vbTab & "phrase 2",
            "eSpeak NG Japanese" & vbTab & "50" & vbTab & "0" & vbTab & "free words"}))
    End Sub

    ' mitevik's upload ends with 800: the display downloads the new data and draws again.
    <Test>
    Public Sub DownloadCommandTakesTheNewUpload()
        ' Prepare first so the restores in Finally aren't undone by a later first run.
        Cyv.Prepare()
        Dim sql = "UPDATE usergam SET gtext=@x, gcnt=@n WHERE userid=@id AND gnumber=@g"
        Dim texts As New List(Of String)
        Try
            Play(Sub(x)
                     Dim f As cyvaren.main = x, before = f.ChaPicture.Image
                     ' Row 303 gets new text, and row 1 a count of 6, newer than the downloaded 5.
                     Db.Query("givedat01", sql, "@x", "phrase 3 new", "@n", 0, "@id", Cyv.Id, "@g", 303)
                     Db.Query("givedat01", sql, "@x", "231221090000", "@n", 6, "@id", Cyv.Id, "@g", 1)
                     Send(800)
                     ' The download replaces the character picture with a new image object.
                     Assert.That(f.ChaPicture.Image, [Is].Not.Null.And.Not.SameAs(before))
                     Send(100, "talkno", 2, "talkhyo1", 1)
                     texts.Add(Open(Of cyvaren.mtalk)().LBTALK.Text)
                 End Sub)
        Finally
            ' Row 303 and row 1 are put back, as Prepare won't run again.
            Db.Query("givedat01", sql, "@x", "phrase 3", "@n", 0, "@id", Cyv.Id, "@g", 303)
            Db.Query("givedat01", sql, "@x", "231220103000", "@n", 5, "@id", Cyv.Id, "@g", 1)
        End Try
        Assert.That(texts, [Is].EqualTo({"phrase 3 new"}))
        ' The download count line now holds the new count, 6.
        Assert.That(Cyv.Rec()(0), [Is].EqualTo("6"))
    End Sub

    <Test>
    Public Sub EmoticonAndMark()
        Play(Sub(x)
                 Dim f As cyvaren.main = x
                 Send(150, "kaono", 3, "kaoxx", 500, "kaoyy", 40, "kaotm", 30, "kaofontbold", 1)
                 Dim k = Open(Of cyvaren.KaoForm)()
                 ' kaono 3 shows row 404, "face 4".
                 Assert.That({k.KaoLabel.Text, k.Location, k.KaoLabel.Font.Bold}, [Is].EqualTo(New Object() {"face 4", New Point(500, 40), True}))
                 Send(130, "kaoxx", 520, "kaoyy", 60)
                 Assert.That(k.Location, [Is].EqualTo(New Point(520, 60)))
                 ' manno 4 is row 205 at 24×34; with manzoom 50 the window's bounds come out at
                 ' 13×18.
                 Send(60, "manno", 4, "manxx", 700, "manyy", 300, "manww", 24, "manhh", 34, "manzoom", 50, "mantm", 30, "manhyo1", 0)
                 Dim g = Open(Of cyvaren.ManForm)()
                 Assert.That({g.ManPicture.Image.Size, g.Bounds}, [Is].EqualTo(New Object() {New Size(24, 34), New Rectangle(700, 300, 13, 18)}))
                 ' Command 62 closes the mark window.
                 Send(62)
                 Assert.That(Open(Of cyvaren.ManForm)(), [Is].Null)
             End Sub)
    End Sub

    <Test>
    Public Sub BackgroundPictureGoesToUsergam502()
        Cyv.Prepare()
        Dim q = "SELECT gdata FROM usergam WHERE userid=@id AND gnumber=502"
        ' Emptying row 502 first makes any value found afterward proof of this command's write.
        Db.Query("givedat01", "UPDATE usergam SET gdata=NULL WHERE userid=@id AND gnumber=502", "@id", Cyv.Id)
        Play(Sub(x)
                 Dim f As cyvaren.main = x
                 Send(502)
                 Using s As New MemoryStream(CType(Db.Value("givedat01", q, "@id", Cyv.Id), Byte())), pic = Image.FromStream(s)
                     Assert.That(pic.RawFormat.Guid, [Is].EqualTo(Imaging.ImageFormat.Jpeg.Guid))
                     ' The saved picture is a JPEG the size of the display form.
                     Assert.That(pic.Size, [Is].EqualTo(f.Size))
                 End Using
             End Sub)
    End Sub

    <Test>
    Public Sub ReleaseKeyClosesTheDisplayAndStopsTheVoice()
        Dim mci = Cyv.Log("mci.log").Length, states As New List(Of Boolean)
        Play(Sub(x)
                 Dim f As cyvaren.main = x
                 Send(100, "talkno", 0, "talkhyo1", 0, "talksyu", 0, "talktm", 30)
                 ' The release key was set to F5 with Shift off, so Shift+F5 must not close the
                 ' display.
                 Cyv.Raise(f, New KeyEventArgs(Keys.F5 Or Keys.Shift))
                 states.Add(f.IsDisposed)
                 Cyv.Raise(f, New KeyEventArgs(Keys.F5))
                 states.Add(f.IsDisposed)
                 ' The phrase window closes with the display.
                 states.Add(Open(Of cyvaren.mtalk)() Is Nothing)
             End Sub, key1:=False, key2:="F5")
        Assert.That(states, [Is].EqualTo({False, True, True}), "Shift+F5 is not the key; F5 closes with the phrase")
        ' The first three new lines are the open, volume and play commands; closing adds the stop
        ' and close commands.
        Assert.That(Cyv.Log("mci.log").Skip(mci).Skip(3), [Is].EqualTo({"stop MySound", "close MySound"}))
    End Sub
End Class
