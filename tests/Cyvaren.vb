Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' cyvaren's side of the ID trial003, as mitevik leaves a claimed ID (claimed on another machine,
''' its setup upload done), and the steps its tests share: the settings file, the menu, dialogs.
''' </summary>
Public NotInheritable Class Cyv
    ''' <summary>
    ''' Every helper and test here reads and writes this one user's rows, and the expected messages
    ''' echo it, as in "ID:[ trial003 ]".
    ''' </summary>
    Public Const Id As String = "trial003"
    ''' <summary>
    ''' Set after the first Prepare and never cleared, so the rows are rewritten once per process; a
    ''' test that edits them must put them back itself, as the Finally blocks below do.
    ''' </summary>
    Private Shared prepared As Boolean
    ''' <summary>
    ''' Holds the first exception from a Dialog answer, or from Later's check for a still-open
    ''' dialog; later ones are dropped so the earliest cause is reported. Rethrow hands it over and
    ''' clears it.
    ''' </summary>
    Private Shared failure As Exception

    ''' <summary>
    ''' The program's own folder, where KANKYOU.REC sits and where downloaded pictures and sounds
    ''' such as voice00.wav and m15.png are written.
    ''' </summary>
    Public Shared Function Beside(name As String) As String
        Return Path.Combine(Setup.Folder("cyvaren"), name)
    End Function

    ''' <summary>userdata as claimed; usergam 1, 101-116, 201-216, 301-316, 401-432, 501 as uploaded (count 5).</summary>
    Public Shared Sub Prepare()
        ' Returning early keeps repeated calls from Menu cheap; Prepare is called first thing by
        ' Menu, so every opening sees these rows.
        If prepared Then Return
        ' usestart is today and uselimit is ten days on, both as six-digit yyMMdd text, so the
        ' claimed ID's window covers the day the tests run.
        Db.Query("giveid", "UPDATE userdata SET startsyori=1, sikicode=@s, usestart=@a, uselimit=@l WHERE userid=@id",
                 "@s", "0A1B2C3D4E5F60718293", "@a", Format(Now, "yyMMdd"), "@l", Format(Now.AddDays(10), "yyMMdd"), "@id", Id)
        ' One parameterised statement serves all three 16-row groups in the loop below.
        Dim sql = "UPDATE usergam SET gdata=@d, guse=@u, gtype=@t, gtext=@x WHERE userid=@id AND gnumber=@n"
        ' With n from 0 to 15, rows 101-116 get pictures of 40+n by 60+n and rows 201-216 get
        ' pictures of 20+n by 30+n. For example, n=15 gives 116 at 55×75 and 216 at 35×45, the
        ' sizes the download test expects for PIC15 and m15.png.
        For n = 0 To 15
            Db.Query("givedat01", sql, "@d", Png(40 + n, 60 + n), "@u", 1, "@t", "png", "@x", Nothing, "@id", Id, "@n", 101 + n)
            Db.Query("givedat01", sql, "@d", Png(20 + n, 30 + n), "@u", 1, "@t", "png", "@x", Nothing, "@id", Id, "@n", 201 + n)
            ' Only row 301 gets the real WAV and guse 1; rows 302-316 get a four-byte blob and
            ' guse 0, which is why CK0 reads checked and CK1 unchecked later. Each row k from 301
            ' to 316 gets the text "phrase k-300" and a null gtype.
            Db.Query("givedat01", sql, "@d", If(n = 0, Wav(), New Byte() {0, 1, &HE2, &H40}), "@u", If(n = 0, 1, 0), "@t", Nothing,
                     "@x", "phrase " & (n + 1), "@id", Id, "@n", 301 + n)
        Next
        ' All 32 rows from 401 to 432 are marked unused and get only a text, "face n+1"; row 432
        ' ends as "face 32", the text the download test reads from TXX31.
        For n = 0 To 31
            Db.Query("givedat01", "UPDATE usergam SET guse=0, gtext=@x WHERE userid=@id AND gnumber=@n", "@x", "face " & (n + 1), "@id", Id, "@n", 401 + n)
        Next
        ' Row 1 carries the upload stamp text and count 5; a download copies that count into the
        ' first settings line, which tests check as Rec()(0) = "5".
        Db.Query("givedat01", "UPDATE usergam SET gtext=@x, gcnt=5 WHERE userid=@id AND gnumber=1", "@x", "231220103000", "@id", Id)
        ' PhraseWithItsVoice expects these WAV bytes written out as mk1.wav.
        Db.Query("givedat01", "UPDATE usergam SET gdata=@d WHERE userid=@id AND gnumber=501", "@d", Wav(), "@id", Id)
        prepared = True
    End Sub

    ''' <summary>
    ''' A solid OrangeRed PNG of w by h pixels. Tests compare a downloaded file byte for byte with a
    ''' fresh Png call, so they rely on the same size encoding to the same bytes each time.
    ''' </summary>
    Public Shared Function Png(w As Integer, h As Integer) As Byte()
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b), s As New MemoryStream
            g.Clear(Color.OrangeRed)
            b.Save(s, Imaging.ImageFormat.Png)
            ' ToArray copies the buffer, so the bytes outlive the Using block.
            Return s.ToArray()
        End Using
    End Function

    ''' <summary>A second of an 8 kHz 8-bit mono sawtooth (Mono's player plays only whole periods, of an eighth of a second).</summary>
    Public Shared Function Wav() As Byte()
        ' A 44-byte standard WAV header, then the samples: RIFF size 36+8000, a 16-byte fmt chunk,
        ' PCM format 1, one channel, 8000 samples/s, 8000 bytes/s, block align 1, 8 bits per
        ' sample, then a data chunk of 8000 bytes.
        Using s As New MemoryStream, w As New BinaryWriter(s)
            ' ToCharArray makes BinaryWriter write the bare ASCII bytes; writing the String itself
            ' would put a length byte in front and break the header.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + 8000) : w.Write("WAVEfmt ".ToCharArray()) : w.Write(16)
            w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            ' Sample i is i mod 256, a ramp from 0 to 255 that wraps, so 8000 bytes hold 31 whole
            ' ramps and a quarter of one; tests skip the 44 header bytes to compare only these.
            w.Write("data".ToCharArray()) : w.Write(8000) : w.Write(Enumerable.Range(0, 8000).Select(Function(i) CByte(i Mod 256)).ToArray())
            ' Flushes the writer so that every byte is in the stream before ToArray reads it.
            w.Flush()
            Return s.ToArray()
        End Using
    End Function

    ''' <summary>Writes KANKYOU.REC as KanriSet does (server 127.0.0.1, data catalog 01).</summary>
    Public Shared Sub Kankyou(Optional dl As Integer = 0, Optional user As String = Id, Optional readTime As Integer = 5,
                       Optional key1 As Boolean = True, Optional key2 As String = "無", Optional first As Boolean = False)
        ' Booleans are written as the settings file spells them, "#TRUE#" or "#FALSE#".
        Dim b = Function(x As Boolean) If(x, "#TRUE#", "#FALSE#")
        ' The line order is fixed and tests index it: 0 download count, 1-4 address parts, 5
        ' quoted user, 6 quoted catalog, 7 read time, 8 and 9 the two key settings (key2 quoted),
        ' 10 the first-load flag. Each line ends in CRLF, including the last.
        File.WriteAllText(Beside("KANKYOU.REC"), String.Join(vbCrLf, {CStr(dl), "127", "0", "0", "1", """" & user & """", """01""",
            CStr(readTime), b(key1), """" & key2 & """", b(first)}) & vbCrLf)
    End Sub

    ''' <summary>
    ''' ReadAllLines drops the empty entry after the final CRLF, so a file from Kankyou yields 11
    ''' entries.
    ''' </summary>
    Public Shared Function Rec() As String()
        Return File.ReadAllLines(Beside("KANKYOU.REC"))
    End Function

    ''' <summary>
    ''' cmdno of the user's usersg row, the slot through which the tests and the display hand
    ''' commands back and forth.
    ''' </summary>
    Public Shared Function Cmd() As Integer
        Return CInt(Db.Value("givedat01", "SELECT cmdno FROM usersg WHERE userid=@id", "@id", Id))
    End Function

    ''' <summary>
    ''' A missing log gives an empty array, so a test can take Length before the first write and
    ''' later Skip that many lines to see only its own.
    ''' </summary>
    Public Shared Function Log(name As String) As String()
        Dim f = Path.Combine(Setup.Work, name)
        Return If(File.Exists(f), File.ReadAllLines(f), {})
    End Function

    ''' <summary>Lets the forms run until done() or the seconds pass.</summary>
    Public Shared Sub Pump(done As Func(Of Boolean), Optional seconds As Double = 10)
        ' The deadline is computed once on the wall clock; the default is 10 s.
        Dim t = Now.AddSeconds(seconds)
        ' done is checked before each pass, so a condition already true returns at once; on
        ' time-out the loop just ends and the caller's assertions report the failure.
        Do Until done() OrElse Now > t
            ' DoEvents runs timer ticks, Load and Shown handlers and clicks on this thread, which
            ' is what lets the forms move on while the test waits.
            Application.DoEvents()
            ' A 20 ms sleep keeps the wait from spinning a core between passes.
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Opens smenu as the program starts: Load reads the settings, Shown checks the ID.</summary>
    Public Shared Function Menu() As Form
        ' The rows must be in place before the check in Shown runs against the server.
        Prepare()
        Ui.Reset()
        Ui.Answer()
        Dim m As New cyvaren.smenu
        m.Show()
        ' Waits for either end of the ID check: the status label hidden, or showing the
        ' not-connected text that an ID unknown to the server leaves there.
        Pump(Function() Not m.StatusLabel.Visible OrElse m.StatusLabel.Text = "サーバー未接続")
        Return m
    End Function

    ''' <summary>
    ''' An answer for a dialog: act runs in it once ready(it) (a failure is kept for Rethrow), then it
    ''' closes (or, unless close, is closed if still open 15 s later). A dialog whose Shown still
    ''' runs (and lets events in) is waited for by a timer.
    ''' </summary>
    Public Shared Function Dialog(act As Action(Of Form), Optional ready As Func(Of Form, Boolean) = Nothing, Optional close As Boolean = True) As Action(Of Form)
        ' Shared body for the immediate case and the case delayed by Later, so act runs exactly
        ' once either way.
        Dim run = Sub(f As Form)
                      Try
                          act(f)
                      Catch ex As Exception
                          ' The exception is kept rather than let loose inside the dialog's event
                          ' code, where it would not reach the test; Rethrow or TearDown reports
                          ' it.
                          If failure Is Nothing Then failure = ex
                      End Try
                      If close Then
                          ' act may already have closed the dialog through one of its buttons, so
                          ' Close runs only on a form that is still alive.
                          If Not f.IsDisposed Then f.Close()
                      Else
                          ' With close False the dialog is left to close itself. If it is still
                          ' open 15 s later, that counts as a failure and it is closed anyway, so
                          ' a stuck form can't hang the run.
                          Later(15, Sub()
                                        If f.IsDisposed Then Return
                                        If failure Is Nothing Then failure = New AssertionException(f.Name & " still open")
                                        f.Close()
                                    End Sub)
                      End If
                  End Sub
        Return Sub(f)
                   ' When ready is false the answer polls: Later's first tick comes after 50 ms,
                   ' and each tick re-checks ready until it holds, then run executes once.
                   If ready Is Nothing OrElse ready(f) Then run(f) Else Later(0.05, Sub() run(f), Function() ready(f))
               End Sub
    End Function

    ''' <summary>Runs act on the UI thread once, when the seconds have passed and when(), checked each time after.</summary>
    Private Shared Sub Later(seconds As Double, act As Action, Optional [when] As Func(Of Boolean) = Nothing)
        ' The interval is in milliseconds: 15 s gives 15000 and 0.05 s gives 50. A Windows Forms
        ' timer ticks through the message loop, so it fires only while something pumps messages,
        ' such as Pump or a modal dialog.
        Dim t As New Windows.Forms.Timer With {.Interval = CInt(seconds * 1000)}
        AddHandler t.Tick, Sub()
                               ' While the condition is false the timer keeps running and waits
                               ' for the next tick.
                               If [when] IsNot Nothing AndAlso Not [when]() Then Return
                               ' The timer is disposed before act runs, because act may pump
                               ' messages itself (run calls act, which may call Pump) and a live
                               ' timer would tick again.
                               t.Dispose()
                               act()
                           End Sub
        t.Start()
    End Sub

    Public Shared Sub Rethrow()
        Dim e = failure
        ' The field is cleared before throwing, so the next test starts clean even though this one
        ' fails.
        failure = Nothing
        ' ExceptionDispatchInfo keeps the original stack trace, pointing into the dialog code
        ' rather than here.
        If e IsNot Nothing Then ExceptionDispatchInfo.Capture(e).Throw()
    End Sub

    ''' <summary>A left click or a key as the user gives it (the handlers the forms attach).</summary>
    Public Shared Sub Raise(c As Control, e As EventArgs)
        ' Key arguments go to OnKeyDown and anything else to OnMouseClick, so a non-key argument
        ' must be a MouseEventArgs or Invoke fails.
        Dim name = If(TypeOf e Is KeyEventArgs, "OnKeyDown", "OnMouseClick")
        ' Calling the protected On methods by reflection reaches the handlers the forms attach, as
        ' a real click or key would, with no need for focus or input on screen.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Public Shared Function LeftClick() As MouseEventArgs
        ' Left button, one click, at (2, 2), no wheel movement: a point inside any visible
        ' control.
        Return New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
    End Function
End Class

''' <summary>cyvaren's menu jobs (smenu), each through the dialogs smenu opens.</summary>
<TestFixture>
Public Class CyvarenMenu
    ''' <summary>
    ''' The text the program shows when the ID is not claimed; the first test expects it three
    ''' times, under two titles.
    ''' </summary>
    Private Const NoId As String = "操り側システムと同じIDを登録してから操作を開始してください。"

    ''' <summary>
    ''' Runs after every test, so a failure kept by a Dialog answer or a timer fails the test that
    ''' caused it instead of a later one.
    ''' </summary>
    <TearDown>
    Public Sub Done()
        Cyv.Rethrow()
    End Sub

    <Test>
    Public Sub OpeningReadsTheSettingsAndScreenAndRefusesStartuser()
        ' An unclaimed ID with the first-load flag on: the opening should save the flag as off and
        ' refuse the menu's jobs.
        Cyv.Kankyou(user:="startuser", first:=True)
        Using m As cyvaren.smenu = Cyv.Menu()
            ' The screen size is taken at load.
            Assert.That({cyvaren.maru_s_main.ScreenWidth, cyvaren.maru_s_main.ScreenHeight},
                        [Is].EqualTo({Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height}))
            Assert.That({cyvaren.maru_s_main.ipadd1, cyvaren.maru_s_main.ipadd4, cyvaren.maru_s_main.ReadTime}, [Is].EqualTo({127, 1, 5}))
            ' Index 10 is the first-load flag, written by Kankyou as "#TRUE#".
            Assert.That(Cyv.Rec()(10), [Is].EqualTo("#FALSE#"), "FirstLoad saved")
            Ui.Answer(DialogResult.OK, DialogResult.OK)
            m.StartItem.PerformClick()
            ' Both jobs should be refused for the unclaimed ID, adding to the refusal listed first
            ' below.
            m.DataItem.PerformClick()
        End Using
        Assert.That(Ui.Messages, [Is].EqualTo({"開始処理|" & NoId, "制限|" & NoId, "制限|" & NoId}))
        ' RLuser stays False for an ID that is not claimed.
        Assert.That(cyvaren.maru_s_main.RLuser, [Is].False)
    End Sub

    <Test>
    Public Sub OpeningChecksTheIdOnTheServer()
        ' Default settings name the claimed trial003, so the opening should succeed without any
        ' box.
        Cyv.Kankyou()
        Using m As cyvaren.smenu = Cyv.Menu()
            Assert.That(cyvaren.maru_s_main.RLuser, [Is].True)
            Assert.That(Ui.Messages, [Is].Empty)
        End Using
        ' An ID the server does not know: the opening shows one box and leaves the status label at
        ' its not-connected text.
        Cyv.Kankyou(user:="nosuchid")
        Using m As cyvaren.smenu = Cyv.Menu()
            Assert.That(m.StatusLabel.Text, [Is].EqualTo("サーバー未接続"))
            Ui.Answer(DialogResult.OK)
            ' With no connection, the start job is refused by the second box in the list below.
            m.StartItem.PerformClick()
        End Using
        Assert.That(Ui.Messages, [Is].EqualTo({
            "未設定のID|サーバー[127.0.0.1]に接続できました。" & vbCrLf & "設定されていないIDです。" & vbCrLf & "ID:[ nosuchid ]",
            "制限|サーバー接続ができません。。" & vbCrLf & "通信又はＩＤをご確認ください。"}))
    End Sub

    <Test>
    Public Sub IdRegistrationTakesTheClaimedId()
        ' Start as the unclaimed startuser, then register the claimed ID through the set_id
        ' dialog.
        Cyv.Kankyou(user:="startuser")
        Using m As cyvaren.smenu = Cyv.Menu()
            ' Type the claimed ID and press update; the dialog is closed after the answer, if it
            ' is still open.
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     Dim d As cyvaren.set_id = x
                                     d.TXT5.Text = Cyv.Id
                                     d.CmdUpd.PerformClick()
                                 End Sub))
            m.IdRegisterItem.PerformClick()
        End Using
        ' After the first box come the connection result for trial003 on catalog 01 and the save
        ' notice.
        Assert.That(Ui.Messages.Skip(1), [Is].EqualTo({
            "通信結果|サーバー[127.0.0.1]に" & vbCrLf & "試用版ユーザーとして接続できました。" & vbCrLf & "ID:[ trial003 ]　DBNO:[01]",
            "登録|設定を登録しました。"}))
        Assert.That(Cyv.Rec()(5), [Is].EqualTo("""trial003"""))
        Assert.That(cyvaren.maru_s_main.RLuser, [Is].True)
    End Sub

    <Test>
    Public Sub IdRegistrationRefusesABadAddressAndKeepsTheIdForAnUnknownOne()
        Cyv.Kankyou(user:="startuser")
        ' part joins what TXT4 and then TXT3 hold after each is left.
        Dim part As String = Nothing
        Using m As cyvaren.smenu = Cyv.Menu()
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     Dim d As cyvaren.set_id = x
                                     ' Moving focus away is what triggers each box's check, so
                                     ' every entry is followed by a Focus call elsewhere before
                                     ' its text is read back.
                                     d.TXT4.Focus()
                                     d.TXT4.Text = "300"
                                     d.TXT5.Focus()
                                     part = d.TXT4.Text
                                     d.TXT3.Focus()
                                     ' An empty part is refused like the value 300, giving the
                                     ' second out-of-range box.
                                     d.TXT3.Text = ""
                                     d.TXT5.Focus()
                                     part &= d.TXT3.Text
                                     d.TXT5.Text = "nosuchid"
                                     d.CmdUpd.PerformClick()
                                 End Sub))
            m.IdRegisterItem.PerformClick()
        End Using
        ' Neither bad entry survives: the two boxes read back as "10" when joined.
        Assert.That(part, [Is].EqualTo("10"))
        Assert.That(Ui.Messages.Skip(1), [Is].EqualTo({"範囲外|値が不正です。", "範囲外|値が不正です。",
            "未設定のID|サーバー[127.0.0.1]に接続できました。" & vbCrLf & "設定されていないIDです。" & vbCrLf & "ID:[ nosuchid ]",
            "登録|設定を登録しました。"}))
        ' Address and ID lines are unchanged: the unknown ID is not written, though the save
        ' notice is still shown.
        Assert.That(Cyv.Rec().Skip(1).Take(5), [Is].EqualTo({"127", "0", "0", "1", """startuser"""}))
    End Sub

    ' Application.Exit at the end closes every open form (the menu too) and ends the program.
    <Test>
    Public Sub ResetRestoresTheShippedSettingsOnlyAfterYes()
        ' Download count 5, so the shipped file's 0 shows that the reset really rewrote the file.
        Cyv.Kankyou(dl:=5)
        ' mine is the file before the dialog, kept to show that declining changes nothing.
        Dim mine = Cyv.Rec(), locked As Boolean, afterNo As String() = Nothing
        Try
            ' No Using here: the reset ends with Application.Exit, which closes and disposes the
            ' menu itself.
            Dim m As cyvaren.smenu = Cyv.Menu()
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     Dim d As cyvaren.init_set = x
                                     ' The reset button starts disabled and is enabled by ticking
                                     ' the lock box.
                                     locked = Not d.CmdU.Enabled
                                     d.LockCheckBox.Checked = True
                                     d.CmdU.PerformClick()
                                     ' Read between the two clicks: after the declined reset, the
                                     ' file must still equal mine.
                                     afterNo = Cyv.Rec()
                                     d.CmdU.PerformClick()
                                 End Sub), DialogResult.No, DialogResult.Yes, DialogResult.OK, DialogResult.Yes)
            m.ResetItem.PerformClick()
            Assert.That(m.IsDisposed, [Is].True, "the menu closed")
            Assert.That(locked, [Is].True)
            Assert.That(afterNo, [Is].EqualTo(mine))
            ' The shipped file differs from the one written above in the download count, the
            ' address, the user and the first-load flag; read time, catalog and keys match.
            Assert.That(Cyv.Rec(), [Is].EqualTo({"0", "203", "0", "113", "115", """startuser""", """01""", "5", "#TRUE#", """無""", "#TRUE#"}))
            Assert.That(Ui.Messages.Skip(2), [Is].EqualTo({"環境設定の初期化|環境設定データを初期設定にしました！",
                "処理結果|設定を出荷時に戻しました。" & vbCrLf & "再度、立ち上げてください。"}))
        Finally
            ' The shipped defaults name a far server: back to 127.0.0.1 for every later run.
            File.Copy(Path.Combine(Setup.Root, "out", "cyvaren", "KANKYOU.REC"), Cyv.Beside("KANKYOU.REC"), True)
        End Try
    End Sub

    <Test>
    Public Sub ResetEndsTheProgram()
        ' The child process works on a copy of the folder, so its reset leaves this process's
        ' files alone.
        Dim folder = Path.Combine(Setup.Work, "reset-cyvaren")
        My.Computer.FileSystem.CopyDirectory(Setup.Folder("cyvaren"), folder, True)
        ' The copy starts from the shipped settings file.
        File.Copy(Path.Combine(Setup.Root, "out", "cyvaren", "KANKYOU.REC"), Path.Combine(folder, "KANKYOU.REC"), True)
        Using p = Process.Start(Driver.Child("cyvaren", folder))
            ' Waits at most 60 s; a hung child is killed so ReadToEnd can still return below.
            Dim ended = p.WaitForExit(60000)
            If Not ended Then p.Kill()
            ' Output is checked before the exit, so a failed run still shows what it printed.
            Assert.That(p.StandardOutput.ReadToEnd(), Does.Contain("MSGBOX 処理結果|設定を出荷時に戻しました。").And.Contain("message loop returned"))
            Assert.That(ended, [Is].True, "the process ended")
        End Using
    End Sub

    <Test>
    Public Sub OperationSavesTheIntervalAndTheReleaseKey()
        Cyv.Kankyou()
        Dim interval As String = Nothing
        Using m As cyvaren.smenu = Cyv.Menu()
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     Dim d As cyvaren.dousa_set = x
                                     ' 11 is outside the allowed 1 to 10; leaving the box puts
                                     ' back the current read time, 5.
                                     d.TXT1.Focus()
                                     d.TXT1.Text = "11"
                                     d.ShiftCheck.Focus()
                                     interval = d.TXT1.Text
                                     ' Then a valid 3, the Shift setting off and F5 as the release
                                     ' key, saved in one click.
                                     d.TXT1.Text = "3"
                                     d.ShiftCheck.Checked = False
                                     d.ControlKeyCombo.Text = "F5"
                                     d.CmdUpd.PerformClick()
                                 End Sub))
            m.OperationItem.PerformClick()
            Assert.That(interval, [Is].EqualTo("5"))
            Assert.That(Cyv.Rec().Skip(7).Take(3), [Is].EqualTo({"3", "#FALSE#", """F5"""}))
            ' No key at all is not allowed: Shift comes back on.
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     Dim d As cyvaren.dousa_set = x
                                     ' Shift is still off from the first save, so choosing no
                                     ' function key would leave no key at all.
                                     d.ControlKeyCombo.Text = "無"
                                     d.CmdUpd.PerformClick()
                                 End Sub))
            m.OperationItem.PerformClick()
        End Using
        ' The program switched Shift back on before saving.
        Assert.That(Cyv.Rec().Skip(7).Take(3), [Is].EqualTo({"3", "#TRUE#", """無"""}))
        Assert.That(Ui.Messages, [Is].EqualTo({"範囲外|値が不正です。(1～10)", "登録|設定を登録しました。",
            "制限|Shift無+Funtion無の設定はできません" & vbCrLf & "Shift有にしました。", "登録|設定を登録しました。"}))
    End Sub

    <Test>
    Public Sub OperationThatCannotBeSavedResetsTheSettingsOnce()
        Cyv.Kankyou()
        Using m As cyvaren.smenu = Cyv.Menu()
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     ' While Hold's result is in scope, the click's save of
                                     ' KANKYOU.REC fails.
                                     Using Hold(Cyv.Beside("KANKYOU.REC"), 10)
                                         CType(x, cyvaren.dousa_set).CmdUpd.PerformClick()
                                     End Using
                                 End Sub))
            m.OperationItem.PerformClick()
        End Using
        ' Only the titles are compared, taken before the "|": error, another box, error again,
        ' then a single reset and a successful save.
        Assert.That(Ui.Messages.Select(Function(x) x.Split("|"c)(0)), [Is].EqualTo({"エラー", "ほにまる", "エラー", "環境設定の初期化", "登録"}))
    End Sub

    ' The designer hides this button; it lists the voices and speaks with the first two.
    <Test>
    Public Sub VoiceEngineButtonSpeaksWithBothVoices()
        ' Counts the log's lines now, so only the new ones are compared at the end.
        Dim before = Cyv.Log("sapi.log").Length
        Using m As cyvaren.smenu = Cyv.Menu()
            Ui.Answer(Cyv.Dialog(Sub(x)
                                     Dim d As cyvaren.dousa_set = x
                                     ' The designer hides the button; making it visible lets
                                     ' PerformClick act on it.
                                     d.VoiceEngineButton.Visible = True
                                     d.VoiceEngineButton.PerformClick()
                                 End Sub))
            m.OperationItem.PerformClick()
        End Using
        ' Each body is "index:voice name", one per voice, in order.
        Assert.That(Ui.Messages.Select(Function(x) x.Substring(x.IndexOf("|") + 1)), [Is].EqualTo({"0:eSpeak NG Japanese", "1:eSpeak NG English"}))
        ' One tab-separated line per voice spoken, ending with the spoken text.
        Assert.That(Cyv.Log("sapi.log").Skip(before), [Is].EqualTo({"eSpeak NG Japanese" & vbTab & "100" & vbTab & "0" & vbTab & "こんにちは。私の名前ははるかです。",
            "eSpeak NG English" & vbTab & "100" & vbTab & "0" & vbTab & "my name is taro."}))
    End Sub

    <Test>
    Public Sub DataDownloadsAndShowsTheUploadedData()
        Cyv.Kankyou()
        ' Deleting these first makes their presence later proof of the download.
        For Each f In {"c00.png", "m15.png", "voice00.wav", "DLDATA.DAT"}
            File.Delete(Cyv.Beside(f))
        Next
        ' shown takes values in a fixed order that the assertion after the run mirrors; views
        ' takes the titles of picture viewers.
        Dim shown As New List(Of Object), views As New List(Of String)
        ' One answer serves both viewer openings: it records the title, then closes the viewer.
        Dim view = Cyv.Dialog(Sub(v) views.Add(v.Text))
        Try
            Using m As cyvaren.smenu = Cyv.Menu()
                ' The ready check waits until LB2 holds more than its bare label, so the values
                ' read below come from the loaded data; by then it ends in the count 5.
                Ui.Answer(Cyv.Dialog(
                    Sub(x)
                        Dim d As cyvaren.data_dl = x
                        ' PIC15 shows row 116 (55×75) and PXC0 row 201 (20×30); CK0 and CK1 follow
                        ' guse of rows 301 and 302. TXTk shows row 301+k, so TXT15 reads "phrase
                        ' 16".
                        shown.AddRange({d.LB2.Text, d.PIC15.Image.Size, d.PXC0.Image.Size, d.CK0.Checked, d.CK1.Checked, d.TXT15.Text, d.TXX31.Text})
                        ' PIC1 opens a viewer whose title carries 41×61, the size Prepare gave row
                        ' 102.
                        Cyv.Raise(d.PIC1, Cyv.LeftClick())
                        cyvaren.My.MyProject.Forms.ImageViewForm = Nothing   ' a new default instance for the next click
                        Cyv.Raise(d.PXC0, Cyv.LeftClick())
                        Dim played = Path.Combine(Setup.Work, "sound.wav")
                        ' Removing the old file means only this click's playback can make it
                        ' exist.
                        File.Delete(played)
                        Cyv.Raise(d.TXT0, Cyv.LeftClick())   ' plays voice00.wav into the sound-device stand-in
                        ' The stand-in writes what is played but its last buffer (kept until the device is closed).
                        Cyv.Pump(Function() File.Exists(played) AndAlso New FileInfo(played).Length > 44, 5)
                        Dim data = If(File.Exists(played), File.ReadAllBytes(played).Skip(44).ToArray(), {})
                        ' At least 4000 bytes, half the second, must match the start of the
                        ' generated samples.
                        shown.Add(data.Length >= 4000 AndAlso data.SequenceEqual(Cyv.Wav().Skip(44).Take(data.Length)))
                        ' Once played, no thread is left spinning (Mono's player spins where it finds no device).
                        Dim cpu = Process.GetCurrentProcess().TotalProcessorTime
                        ' One idle second of pumping must use under 0.5 s of CPU for the whole
                        ' process.
                        Cyv.Pump(Function() False, 1)
                        shown.Add((Process.GetCurrentProcess().TotalProcessorTime - cpu).TotalSeconds < 0.5)
                        ' The server text of row 302 changes; update downloads again, and TXT1,
                        ' which shows row 302, must read it.
                        Db.Query("givedat01", "UPDATE usergam SET gtext=@x WHERE userid=@id AND gnumber=302", "@x", "new phrase", "@id", Cyv.Id)
                        d.CmdUpd.PerformClick()
                        shown.Add(d.TXT1.Text)
                    End Sub, Function(d) CType(d, cyvaren.data_dl).LB2.Text <> "データシリアル"), view, view, DialogResult.Yes, DialogResult.OK)
                ' Both viewers, the download confirmation and its result box are all expected from
                ' this one job.
                m.DataItem.PerformClick()
            End Using
        Finally
            ' Prepare won't run again in this process, so row 302's text must be put back here.
            Db.Query("givedat01", "UPDATE usergam SET gtext=@x WHERE userid=@id AND gnumber=302", "@x", "phrase 2", "@id", Cyv.Id)
        End Try
        ' A failure kept inside the dialog is reported ahead of the mismatches it would cause
        ' below.
        Cyv.Rethrow()
        Assert.That(shown, [Is].EqualTo(New Object() {"データシリアル　　5", New Size(55, 75), New Size(20, 30), True, False, "phrase 16", "face 32", True, True, "new phrase"}))
        Assert.That(views, [Is].EqualTo({"キャラクター№2  41×61", "漫符№1"}))
        Assert.That(Ui.Messages, [Is].EqualTo({"確認|データをダウンロードしますか？", "処理結果|ダウンロードしました。"}))
        Assert.That(File.ReadAllBytes(Cyv.Beside("voice00.wav")), [Is].EqualTo(Cyv.Wav()))
        ' m15.png comes from row 216, n=15 of the 201 group, so it must match Png(35, 45).
        Assert.That(File.ReadAllBytes(Cyv.Beside("m15.png")), [Is].EqualTo(Cyv.Png(35, 45)))
        Assert.That(File.Exists(Cyv.Beside("c00.png")) AndAlso File.Exists(Cyv.Beside("DLDATA.DAT")))
        ' The download count is taken from row 1's count, 5.
        Assert.That(Cyv.Rec()(0), [Is].EqualTo("5"))
        ' The program sets cmdno back to 0 after the job.
        Assert.That(Cyv.Cmd(), [Is].EqualTo(0), "実行 answers the controller")
    End Sub

    <Test>
    Public Sub StartDownloadsNewerDataBeforeTheDisplay()
        ' Count 4 is below the server's 5, so the start job offers the download first.
        Cyv.Kankyou(dl:=4)
        File.Delete(Cyv.Beside("DLDATA.DAT"))
        Dim ready As New List(Of Integer)
        ' The display's answer records cmdno as the display opens, then closes it.
        Dim display = Cyv.Dialog(Sub(f) ready.Add(Cyv.Cmd()))
        Using m As cyvaren.smenu = Cyv.Menu()
            Ui.Answer(DialogResult.OK, DialogResult.OK, display)
            ' First start: a confirmation, the download, its result box, then the display.
            m.StartItem.PerformClick()
            Assert.That(Cyv.Rec()(0), [Is].EqualTo("5"))
            Assert.That(File.Exists(Cyv.Beside("DLDATA.DAT")))
            ' Now as new as the server: straight to the display.
            Ui.Answer(display)
            ' Second start: the counts now match, so no boxes come before the display.
            m.StartItem.PerformClick()
            Assert.That(m.Visible, [Is].True)
        End Using
        Assert.That(Ui.Messages, [Is].EqualTo({"最新データダウンロード|最新のアップロードデータがあります。" & vbCrLf & "タウンロードしてからの起動になります。" & vbCrLf & "よろしいですか?",
            "ダウンロード終了|データを最新にしました。"}))
        ' cmdno reads 777 at both openings of the display.
        Assert.That(ready, [Is].EqualTo({777, 777}))
        ' Once the display is closed, cmdno reads 999.
        Assert.That(Cyv.Cmd(), [Is].EqualTo(999))
    End Sub

    <Test>
    Public Sub VersionUpStartsTheUpdaterOnlyForANewerVersion()
        Dim updater = Setup.Folder("cyvaren") & ".marusvup.exe"   ' the path it is started by: folder\marusvup.exe
        Dim running = Function()
                          ' pgrep -f matches the full command line; any output means a matching
                          ' process is alive.
                          Dim p = Process.Start(New ProcessStartInfo("pgrep", "-f """ & updater & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                          p.WaitForExit()
                          Return p.StandardOutput.ReadToEnd() <> ""
                      End Function
        Try
            Using m As cyvaren.smenu = Cyv.Menu()
                Ui.Answer(DialogResult.OK)
                m.VersionUpButton.PerformClick()
                ' The server's version is no newer than this one, so no update is offered.
                Assert.That(Ui.LastMessage(), [Is].EqualTo("バージョン確認|最新バージョンです。"))
                ' Version 110 with date 231220 is shown below as "Ver 1.1" and "23/12/20".
                Db.Query("giveid", "UPDATE usersystem SET maruversion2=@v, lastupdate2=@d", "@v", 110, "@d", "231220")
                Ui.Answer(DialogResult.No)
                m.VersionUpButton.PerformClick()
                ' Declining must not start the updater.
                Assert.That(running(), [Is].False)
                Ui.Answer(DialogResult.Yes)
                m.VersionUpButton.PerformClick()
                Assert.That(Ui.LastMessage(), [Is].EqualTo("バージョン確認|新しいバージョンがあります。(Ver 1.1 ・ Upload 23/12/20)" & vbCrLf & "アップデートしますか？"))
                Assert.That(running(), [Is].True, "marusvup.exe started")
                Assert.That(m.Visible, [Is].True, "the menu stays")
            End Using
        Finally
            ' The server row and any updater process are put back even when an assertion fails.
            Db.Query("giveid", "UPDATE usersystem SET maruversion2=@v, lastupdate2=@d", "@v", 109, "@d", "231216")
            Process.Start("pkill", "-f """ & updater & """").WaitForExit()
        End Try
    End Sub

    <Test>
    Public Sub HelpOpensThePdfThroughTheCommandProcessor()
        ' A desktop's xdg-open, which the command processor stand-in calls, noting what it opens.
        Dim bin = Path.Combine(Setup.Work, "cyvaren-bin"), opened = Path.Combine(Setup.Work, "cyvaren-opened.txt")
        Directory.CreateDirectory(bin)
        ' The script writes its first argument into the opened file, which is how the test sees
        ' what was opened.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
        ' The script must be executable to be found and run through PATH.
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        ' Both values are saved to be restored in Finally, as the environment is shared by every
        ' later test.
        Dim search = Environment.GetEnvironmentVariable("PATH"), comspec = Environment.GetEnvironmentVariable("ComSpec")
        ' The test folder goes first on PATH, so this script is found before any real xdg-open.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & search)
        Try
            Using m As cyvaren.smenu = Cyv.Menu()
                m.HelpItem.PerformClick()
                ' Pump's default 10 s bounds the wait for the script.
                Cyv.Pump(Function() File.Exists(opened))
                Assert.That(File.ReadAllText(opened).Trim(), [Is].EqualTo(Cyv.Beside("honisdoc.pdf")))
                ' Without a command processor the menu says the help cannot be opened.
                Environment.SetEnvironmentVariable("ComSpec", Path.Combine(Setup.Work, "nocmd"))
                Ui.Answer(DialogResult.OK)
                m.HelpItem.PerformClick()
                Assert.That(Ui.LastMessage(), Does.EndWith("|ヘルプファイルが見つかりません！"))
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", search)
            Environment.SetEnvironmentVariable("ComSpec", comspec)
        End Try
    End Sub

    <Test>
    Public Sub ExitClosesTheMenu()
        ' No Using: the exit item must dispose the menu itself.
        Dim m As cyvaren.smenu = Cyv.Menu()
        m.ExitItem.PerformClick()
        Assert.That(m.IsDisposed, [Is].True)
    End Sub
End Class
