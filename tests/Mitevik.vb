Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

''' <summary>
''' What the mitevik tests share: its folder, start files and menu, and the trial ID that its own first
''' start binds to this machine (trial001 or trial002). No program type may show in a signature here:
''' NUnit reads them before Setup can resolve the programs.
''' </summary>
Friend Module Mv
    ''' <summary>
    ''' Cache for Code(). It is empty until the first call and then serves every later test in the
    ''' run, so the machine queries happen only once.
    ''' </summary>
    Private machine As String

    Function Dir(Optional name As String = "") As String
        Return Path.Combine(Setup.Folder("mitevik"), name)
    End Function

    ''' <summary>This machine's code, as cmenu_Load computes it.</summary>
    Function Code() As String
        ' Get_WMI runs before SikiCode, in the same order cmenu_Load uses. After the first call
        ' the cached value is returned without running either again.
        If machine Is Nothing Then
            mitevik.maru_wmi.Get_WMI()
            machine = mitevik.maru_wmi.SikiCode()
        End If
        Return machine
    End Function

    Sub Exec(catalog As String, sql As String, ParamArray p() As Object)
        Using c = Db.Connect(catalog), cmd As New SqlCommand(sql, c)
            For i = 0 To p.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
            Next
            ' Only the row count is returned, and it is dropped. The Using disposes the command
            ' and the connection even if the statement throws.
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first row's column values in select order, ready to compare with an array. The
    ''' query must return a row: on none, Rows(0) throws.
    ''' </summary>
    Function Row(catalog As String, sql As String, id As String) As Object()
        Return Db.Query(catalog, sql, "@id", id).Rows(0).ItemArray
    End Function

    ''' <summary>KANKYOU.REC as shipped (a first start), or as the program leaves it for a bound ID.</summary>
    Sub Kankyou(Optional id As String = Nothing)
        ' Nothing means a first start: the shipped file is copied over the current one.
        If id Is Nothing Then
            File.Copy(Path.Combine(Setup.Root, "002_mitevik", "src", "KANKYOU.REC"), Dir("KANKYOU.REC"), True)
        Else
            File.WriteAllLines(Dir("KANKYOU.REC"), {"127", "0", "0", "1", """""", """" & id & """", """01""", """""",
                               """honihoni.mru""", """honihoni.mru""", "#FALSE#", """"""})
        End If
    End Sub

    ''' <summary>Line i of HONIDATA.REC unquoted: 1-16 PFNM, 17-32 MFNM, 33+2k TalkTxt(k), 34+2k VoiceFNM(k),
    ''' 65-96 KaoTxt, 97-116 fonts and times, 117-122 BaseCol, 123-131 volumes and speeds.</summary>
    Function Honi(i As Integer) As String
        ' Reads the whole file on every call, so it sees the latest save. i is a zero-based line
        ' index, and the surrounding quotes are trimmed. Honi(33) is TalkTxt(0) (33+2×0), and
        ' Honi(36) is VoiceFNM(1) (34+2×1).
        Return File.ReadAllLines(Dir("HONIDATA.REC"))(i).Trim(""""c)
    End Function

    ''' <summary>Opens the menu as a start does; its boxes and dialogs get the answers given.</summary>
    Function Menu(ParamArray answers() As Object) As Form
        ' The reset comes before the answers are queued, so this start consumes exactly the
        ' answers given here.
        Ui.Reset()
        Ui.Answer(answers)
        ' Constructing and showing the form runs its Load handler. DoEvents then handles the
        ' queued Shown handling, so the start is done before the caller inspects anything.
        Dim f As Form = New mitevik.cmenu
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>The trial ID bound to this machine; a first start claims one when there is none.</summary>
    Function Bound() As String
        ' A row with startsyori=1 and this machine's code is a bound ID.
        Const q = "SELECT userid FROM userdata WHERE startsyori=1 AND sikicode=@s"
        ' When nothing is bound, a first start is staged: the shipped KANKYOU.REC, no
        ' HONIDATA.REC, and a menu opened and disposed. FirstStartClaimsATrialIdAndUploadsTheSetup
        ' shows such a start claims an ID.
        If Db.Value("giveid", q, "@s", Code()) Is Nothing Then
            Kankyou()
            File.Delete(Dir("HONIDATA.REC"))
            Menu().Dispose()
        End If
        ' The query is run again, so both paths return the ID read back from the server.
        Return CStr(Db.Value("giveid", q, "@s", Code()))
    End Function

    ''' <summary>A later start of the menu with the bound ID in KANKYOU.REC (UserIdCheck).</summary>
    Function Ready(ParamArray answers() As Object) As Form
        ' Bound may itself open and dispose a first-start menu. The bound ID is written to
        ' KANKYOU.REC before this menu opens, so it takes the later-start path.
        Kankyou(Bound())
        Return Menu(answers)
    End Function

    ''' <summary>A dialog's answer; a dialog left open (a click that did nothing) is closed: no hang.</summary>
    Function Dlg(a As Action(Of Form)) As Action(Of Form)
        ' After a runs, a dialog still showing is closed so its ShowDialog returns. IsDisposed is
        ' tested first, so a dialog its own handler already closed and disposed is left alone.
        Return Sub(d)
            a(d)
            If Not d.IsDisposed AndAlso d.Visible Then d.Close()
        End Sub
    End Function

    Function All(c As Control) As IEnumerable(Of Control)
        ' Depth first: each child, then all of its descendants, lazily through SelectMany. c
        ' itself is not included.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(All(k)))
    End Function

    ''' <summary>Answers an open or save file dialog: types the file's name and clicks its button.</summary>
    Function PickFile(name As String) As Action(Of Form)
        Return Sub(d)
            ' Matches ComboBox exactly, not a subclass, with the DropDown style, which is where
            ' the file name is typed. The button is then found by its text, Open or Save. First
            ' throws if either is missing.
            All(d).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
            All(d).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
        End Sub
    End Function

    ''' <summary>Raises a control's event as the mouse or keyboard would (OnMouseDown, OnEnter ...).</summary>
    Sub Raise(c As Control, name As String, e As EventArgs)
        ' The method is looked up on Control, so name must be one declared there with a single
        ' parameter. Invoke dispatches virtually, so an override on c's own type still runs.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Click count is 1, and the default point (5,5) falls inside any control larger than 5 pixels.
    ''' delta is only for wheel events.
    ''' </summary>
    Function Mouse(Optional button As MouseButtons = MouseButtons.Left, Optional x As Integer = 5, Optional y As Integer = 5, Optional delta As Integer = 0) As MouseEventArgs
        Return New MouseEventArgs(button, 1, x, y, delta)
    End Function

    ''' <summary>Lets the timers run for ms milliseconds.</summary>
    Sub Wait(ms As Integer)
        ' Messages are pumped every 20 ms so the forms' timers can tick on this thread; sleeping
        ' alone would hold them back. Wait(600) makes about thirty passes.
        Dim t = Environment.TickCount
        Do While Environment.TickCount - t < ms
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub
End Module

''' <summary>mitevik's menu (cmenu) and the jobs it opens, but for the control screen (MitevikControl).</summary>
<TestFixture>
Public Class MitevikMenu
    ''' <summary>
    ''' Read once, when the class is first used, as six digits of year, month and day. It is
    ''' compared with the dates the program writes.
    ''' </summary>
    Private Shared ReadOnly Today As String = Format(Now, "yyMMdd")

    ''' <summary>
    ''' Both trial IDs are freed, and a first start has to claim one, bind it, and upload the
    ''' shipped setup.
    ''' </summary>
    <Test>
    Public Sub FirstStartClaimsATrialIdAndUploadsTheSetup()
        Exec("giveid", "UPDATE userdata SET startsyori=0,sikicode=NULL,usestart=NULL,uselimit=NULL WHERE userid IN ('trial001','trial002')")
        Kankyou()
        File.Delete(Dir("HONIDATA.REC"))
        Using f As mitevik.cmenu = Menu()
            Assert.That(mitevik.maru_c_main.RLUser, [Is].True)
        End Using
        Dim id = "trial001"
        ' startsyori 1, this machine's code, and a use period starting today and ending ten days
        ' later. Both dates are in the same yyMMdd form as Today.
        Assert.That(Row("giveid", "SELECT startsyori,sikicode,usestart,uselimit FROM userdata WHERE userid=@id", id), [Is].EqualTo({1, Code(), Today, Format(Now.AddDays(10), "yyMMdd")}))
        Assert.That(Code(), Has.Length.EqualTo(20))
        Assert.That(Ui.Messages, Has.Some.StartsWith("IDの設定|試用版ID [trial001] を設定しました。"))
        Assert.That(File.ReadAllText(Dir("KANKYOU.REC")), Does.Contain("""trial001""").And.Contain("#FALSE#"))
        ' The first talk (TalkTxt(0)) of the newly written HONIDATA.REC.
        Assert.That(Honi(33), [Is].EqualTo("こんにちは"))
        ' The setup upload: pictures 101-116 and marks 201-216 (data/p01.png ...), talks, emoticons, then 880 and 800.
        Assert.That(Db.Value("givedat01", "SELECT COUNT(*) FROM usergam WHERE userid=@id AND guse=1 AND gtype='png' AND (gnumber BETWEEN 101 AND 116 OR gnumber BETWEEN 201 AND 216)", "@id", id), [Is].EqualTo(32))
        ' ORDER BY fixes the order of the two texts, so talk 301 comes before emoticon 432 in the
        ' compared array.
        Assert.That(Db.Query("givedat01", "SELECT gtext FROM usergam WHERE userid=@id AND gnumber IN (301,432) ORDER BY gnumber", "@id", id).Rows.Cast(Of DataRow).Select(Function(r) r(0)), [Is].EqualTo({"こんにちは", "(/_・、)/~~"}))
        ' gnumber 1's gtext is a stamp whose first six characters are the date, so only the prefix
        ' is checked.
        Assert.That(CStr(Db.Value("givedat01", "SELECT gtext FROM usergam WHERE userid=@id AND gnumber=1", "@id", id)), Does.StartWith(Today))
        Dim s = Row("givedat01", "SELECT cmdno,talkfontname,readtime,uploadtm FROM usersg WHERE userid=@id", id)
        Assert.That(s.Take(3), [Is].EqualTo({800, "MS UI Gothic", 2}))
        Assert.That(CStr(s(3)), Does.StartWith(Today))
    End Sub

    <Test>
    Public Sub SecondStartFindsTheBoundId()
        Dim id = Bound()
        Kankyou()
        Using f As mitevik.cmenu = Menu()
            Assert.That(mitevik.maru_c_main.RLUser, [Is].True)
            Assert.That(mitevik.maru_c_main.UserCode, [Is].EqualTo(id))
        End Using
        Assert.That(Ui.Messages, Has.Member("初回起動|試用版IDが割り当てられました。" & vbCrLf & "[" & id & "]"))
        Assert.That(Db.Value("giveid", "SELECT COUNT(*) FROM userdata WHERE sikicode=@s", "@s", Code()), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub NoUnclaimedTrialIdLeft()
        ' The free IDs are listed first, so the Finally block frees exactly those again.
        Dim id = Bound()
        Dim free = Db.Query("giveid", "SELECT userid FROM userdata WHERE startsyori=0").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToList()
        Try
            ' Every free ID is marked taken, and this machine's binding is moved to another code,
            ' so nothing can be found or claimed.
            Exec("giveid", "UPDATE userdata SET startsyori=1 WHERE startsyori=0")
            Exec("giveid", "UPDATE userdata SET sikicode='elsewhere' WHERE userid=@id", "@id", id)
            Kankyou()
            Using f As mitevik.cmenu = Menu()
                Assert.That(Ui.Messages, Has.Member("本数制限|試用版のIDの配布本数なくなりました。弊社までお問い合わせください。"))
                Assert.That(mitevik.maru_c_main.RLUser, [Is].False)
                ' Without a server user, this menu item only shows the refusal box.
                f.MN110.PerformClick()
                Assert.That(Ui.LastMessage(), [Is].EqualTo("制限|サーバー接続がされていません。" & vbCrLf & "通信又はＩＤをご確認ください。"))
            End Using
        Finally
            ' Runs even when an assertion fails: the binding and the free flags are put back so
            ' later tests' Bound finds this machine's ID.
            Exec("giveid", "UPDATE userdata SET sikicode=@s WHERE userid=@id", "@s", Code(), "@id", id)
            For Each u In free
                Exec("giveid", "UPDATE userdata SET startsyori=0 WHERE userid=@id", "@id", u)
            Next
        End Try
    End Sub

    <Test>
    Public Sub LaterStartChecksTheBoundId()
        ' A later start with the bound ID must succeed silently: no boxes at all.
        Dim id = Bound()
        Using f As mitevik.cmenu = Ready()
            Assert.That({mitevik.maru_c_main.RLUser, mitevik.maru_c_main.UserCode, mitevik.maru_c_main.UserDemID}, [Is].EqualTo({True, id, Code()}))
        End Using
        Assert.That(Ui.Messages, [Is].Empty)
    End Sub

    ''' <summary>
    ''' The expired limit gives a different box for a first-start file (TestCase True) than for a
    ''' later-start file with the ID.
    ''' </summary>
    <TestCase(True, "期限切れ|本パソコンでの使用期限は過ぎました。")>
    <TestCase(False, "期限切れ|本パソコンでの試用版の期限は過ぎました。")>
    Public Sub ExpiredLimitRefusesTheMenus(firstStartFile As Boolean, expected As String)
        Dim id = Bound()
        ' The limit is kept for the Finally block. It may be NULL, which Exec writes back as
        ' DBNull.
        Dim limit = Db.Value("giveid", "SELECT uselimit FROM userdata WHERE userid=@id", "@id", id)
        Try
            ' Yesterday's date in yyMMdd puts the limit in the past.
            Exec("giveid", "UPDATE userdata SET uselimit=@l WHERE userid=@id", "@l", Format(Now.AddDays(-1), "yyMMdd"), "@id", id)
            Kankyou(If(firstStartFile, Nothing, id))
            Using f As mitevik.cmenu = Menu()
                Assert.That(Ui.Messages, Has.Some.StartsWith(expected))
                Assert.That(mitevik.maru_c_main.RLUser, [Is].False)
                f.MN250.PerformClick()
                Assert.That(Ui.LastMessage(), [Is].EqualTo("制限|サーバー接続ができません。" & vbCrLf & "通信又はＩＤをご確認ください。"))
            End Using
        Finally
            Exec("giveid", "UPDATE userdata SET uselimit=@l WHERE userid=@id", "@l", limit, "@id", id)
        End Try
    End Sub

    ''' <summary>
    ''' Another machine's lock: cancelling the code dialog refuses the user, and a wrong code then
    ''' the right one admits it.
    ''' </summary>
    <Test>
    Public Sub LockHeldByAnotherMachineAsksForItsCode()
        Dim id = Bound()
        Dim code = Dlg(Sub(d)
            Dim p As mitevik.id_p2 = d
            p.TX1.Text = "Abcd9999"
            p.CmdU.PerformClick()
            p.TX1.Text = "Abcd1234"
            p.CmdU.PerformClick()
        End Sub)
        Try
            ' idlock and lockcode make the ID look locked with a code the test knows.
            Exec("giveid", "UPDATE userdata SET idlock=1,lockcode='Abcd1234' WHERE userid=@id", "@id", id)
            Kankyou(id)
            Using f As mitevik.cmenu = Menu(Dlg(Sub(d) CType(d, mitevik.id_p2).CmdC.PerformClick()))
                Assert.That(mitevik.maru_c_main.RLUser, [Is].False)
            End Using
            Using f As mitevik.cmenu = Menu(code)
                Assert.That(mitevik.maru_c_main.RLUser, [Is].True)
            End Using
            ' Each Menu resets Ui, so this list holds only what the second start showed: the wrong
            ' code's box.
            Assert.That(Ui.Messages, [Is].EqualTo({"不一致|パスワードが違います!"}))
        Finally
            Exec("giveid", "UPDATE userdata SET idlock=0,lockcode='' WHERE userid=@id", "@id", id)
        End Try
    End Sub

    <TestCase("MN210", 1, "キャラ設定")>
    <TestCase("MN220", 17, "漫符設定")>
    Public Sub CharacterAndMarkPictures(item As String, line As Integer, title As String)
        ' A 40 by 30 bitmap, so the size labels have known values to check.
        Dim png = Path.Combine(Setup.Work, item & ".png")
        Using b As New Bitmap(40, 30)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim shown = ""
        Dim size = ""
        Dim pictures = Dlg(Sub(d)
            shown = d.Text
            ' A left click on PIC0 opens the file dialog (answered by PickFile). A right click on
            ' PIC2 selects slot 3, which CmdClr1 clears after a Yes, and CmdUpd saves after a
            ' second Yes.
            Raise(d.Controls("PIC0"), "OnMouseClick", Mouse())
            size = d.Controls.Find("LB13", True)(0).Text & "|" & d.Controls.Find("LB14", True)(0).Text
            Raise(d.Controls("PIC2"), "OnMouseClick", Mouse(MouseButtons.Right))
            CType(d, mitevik.chara_set).CmdClr1.PerformClick()
            CType(d, mitevik.chara_set).CmdUpd.PerformClick()
        End Sub)
        ' The answers are consumed in order: the pictures dialog, the open dialog, then the clear
        ' and save confirmations.
        Using f As mitevik.cmenu = Ready(pictures, PickFile(png), DialogResult.Yes, DialogResult.Yes)
            Call If(item = "MN210", f.MN210, f.MN220).PerformClick()
        End Using
        Assert.That({shown, size}, [Is].EqualTo({title, "横 : 40 dot|縦 : 30 dot"}))
        ' Slot 1 takes the file chosen, slot 2 keeps its picture, slot 3 is cleared.
        Assert.That({Honi(line), Honi(line + 1), Honi(line + 2)}, [Is].EqualTo({png, Path.Combine(Dir("data"), If(line = 1, "p02.png", "m02.png")), ""}))
        Assert.That(Ui.Messages, [Is].EqualTo({"確認|NO-3の画像をクリアしますか？", "確認|設定を登録しますか？", "画像|登録しました！"}))
    End Sub

    <Test>
    Public Sub TalkPhrasesAndTheirVoiceFiles()
        ' A name is needed for the voice slot; the bytes are never compared here.
        Dim wav = Path.Combine(Setup.Work, "hello.wav")
        File.WriteAllText(wav, "RIFF")
        Dim talks = Dlg(Sub(d)
            Dim t As mitevik.talk_set = d
            t.TXT01.Text = "やっほー"
            Raise(t.FNM02, "OnClick", EventArgs.Empty)
            t.CmdU.PerformClick()
        End Sub)
        Using f As mitevik.cmenu = Ready(talks, PickFile(wav), DialogResult.Yes)
            f.MN230.PerformClick()
        End Using
        Assert.That({Honi(33), Honi(36)}, [Is].EqualTo({"やっほー", wav}))
    End Sub

    <Test>
    Public Sub VoiceSettingsOfATalkPreviewAndSave()
        Dim labels = ""
        Dim talk = Honi(37), voice = Honi(38), pcVol = CInt(Honi(126)), pcSpeed = CInt(Honi(130))
        Dim third = Dlg(Sub(d)
            ' Entering TXT03 selects talk 3, and CmdS opens its voice settings.
            Raise(CType(d, mitevik.talk_set).TXT03, "OnEnter", EventArgs.Empty)
            CType(d, mitevik.talk_set).CmdS.PerformClick()
        End Sub)
        Dim volumes = Dlg(Sub(d)
            Dim v As mitevik.voice_set = d
            labels = v.LB1.Text & "|" & v.LB2.Text & "|" & v.LB3.Text
            ' Focusing DUPD4 and previewing speaks with the computer voice. Focusing DUPD2,
            ' setting 9 and previewing plays the recorded file. CmdU then saves after a Yes.
            Raise(v.DUPD4, "OnGotFocus", EventArgs.Empty)
            v.CmdX.PerformClick()
            Raise(v.DUPD2, "OnGotFocus", EventArgs.Empty)
            v.DUPD2.Text = "9"
            v.CmdX.PerformClick()
            v.CmdU.PerformClick()
        End Sub)
        Using f As mitevik.cmenu = Ready(third, volumes, DialogResult.Yes)
            f.MN230.PerformClick()
        End Using
        Assert.That(labels, [Is].EqualTo("トーク音声 №3|テキスト [" & talk & "]|ファイル [" & voice & "]"))
        ' The computer voice previews speak the talk; the recorded voice plays its file at volume x 100.
        Assert.That(File.ReadAllLines(Path.Combine(Setup.Work, "sapi.log")).Last(), Does.EndWith(vbTab & 10 * pcVol & vbTab & pcSpeed - 5 & vbTab & talk))
        Assert.That(File.ReadAllText(Path.Combine(Setup.Work, "mci.log")), Does.Contain("Open """ & voice & """ alias MySound type mpegvideo" & vbLf & "setaudio MySound volume to 900"))
        Assert.That(Honi(124), [Is].EqualTo("9"))
    End Sub

    <Test>
    Public Sub RecordingSavesTheVoiceToAChosenFile()
        ' Deleted first, so the RIFF check proves this run wrote the file.
        Dim wav = Path.Combine(Setup.Work, "rec.wav")
        Dim again = "", cancelled = "", overStopped = ""
        File.Delete(wav)
        Dim record = Dlg(Sub(d)
            Dim v As mitevik.voice_on = d
            ' Record, wait 600 ms, stop, play, and record again; LB3 is read while recording.
            ' CmdStp then ends it, and the save dialog is answered by PickFile(wav).
            v.CmdA.PerformClick()
            Wait(600)
            v.CmdA.PerformClick()
            v.CmdB.PerformClick()
            v.CmdA.PerformClick()
            again = v.LB3.Text
            v.CmdStp.PerformClick()
            ' Stopped, and the save dialog cancelled: ready to record again.
            v.CmdA.PerformClick()
            v.CmdA.PerformClick()
            cancelled = v.CmdStp.Visible & "|" & v.CmdB.Enabled & "|" & v.CmdA.Text
            ' Ten seconds (20 ticks) are the limit; then cancelled before the form closes itself.
            v.CmdA.PerformClick()
            For i = 1 To 20
                ' Calls TM1's protected OnTick 20 times instead of waiting ten seconds, so its
                ' Tick handlers run as if time had passed.
                GetType(Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v.TM1, {EventArgs.Empty})
            Next
            v.CmdStp.PerformClick()
            ' Read after the stop that follows the 20-tick limit.
            overStopped = v.CmdA.Enabled & "|" & v.LB2.Visible
        End Sub)
        ' The talk dialog's CmdR opens the recording dialog; after that come the record answers
        ' and one PickFile. The later save dialogs get no queued answer, and both expected
        ' messages after the first are cancellations.
        Using f As mitevik.cmenu = Ready(Dlg(Sub(d) CType(d, mitevik.talk_set).CmdR.PerformClick()), record, PickFile(wav))
            f.MN230.PerformClick()
        End Using
        ' Joined with a backslash, as the path is written in the expected mci.log lines.
        Dim mk2 = Dir() & "\mk2.wav"
        ' The saved file must start with the four ASCII bytes RIFF.
        Assert.That(Text.Encoding.ASCII.GetString(File.ReadAllBytes(wav), 0, 4), [Is].EqualTo("RIFF"))
        Assert.That(Ui.Messages, [Is].EqualTo({"処理結果|" & wav & "に保存しました。", "中断|キャンセルしました。", "中断|キャンセルしました。"}))
        Assert.That({cancelled, overStopped}, [Is].EqualTo({"False|True|録音(&A)", "True|False"}))
        ' 再生 plays the recording just made, and 録音 then records again.
        Assert.That(File.ReadAllText(Path.Combine(Setup.Work, "mci.log")), Does.Contain("record file" & vbLf & "stop file" & vbLf & "save file """ & mk2 & """").And.Contain("Open """ & mk2 & """ alias MySound"))
        Assert.That(again, [Is].EqualTo("録音中"))
    End Sub

    <Test>
    Public Sub EmoticonsAreSaved()
        Dim faces = Dlg(Sub(d)
            CType(d, mitevik.kao_set).TXT05.Text = "(^_^)v"
            CType(d, mitevik.kao_set).CmdU.PerformClick()
        End Sub)
        Using f As mitevik.cmenu = Ready(faces, DialogResult.Yes)
            f.MN240.PerformClick()
        End Using
        Assert.That(Honi(65 + 4), [Is].EqualTo("(^_^)v"))
    End Sub

    <Test>
    Public Sub EmoticonsThatCannotBeSavedResetTheSettingsOnce()
        Dim faces = Dlg(Sub(d)
            CType(d, mitevik.kao_set).TXT05.Text = "(-_-)"
            ' The save runs inside the Using, while Hold on HONIDATA.REC is in effect. The
            ' expected titles are confirm, error, a box, a second error, then one reset.
            Using Hold(Dir("HONIDATA.REC"), 10)
                CType(d, mitevik.kao_set).CmdU.PerformClick()
            End Using
        End Sub)
        Using f As mitevik.cmenu = Ready(faces, DialogResult.Yes)
            f.MN240.PerformClick()
        End Using
        Assert.That(Ui.Messages.Select(Function(m) m.Split("|"c)(0)), [Is].EqualTo({"確認", "エラー", "ほにまる", "エラー", "設定データの初期化"}))
    End Sub

    <Test>
    Public Sub UploadSendsTheSavedSettings()
        Dim id = Bound()
        Dim wav = Path.Combine(Setup.Work, "up.wav")
        File.WriteAllText(wav, "RIFF-up")
        Dim lines = File.ReadAllLines(Dir("HONIDATA.REC"))
        lines(0) = "231201120000"
        lines(34) = """" & wav & """"
        lines(65) = """(=^・^=)"""
        File.WriteAllLines(Dir("HONIDATA.REC"), lines)
        Dim count = CInt(Db.Value("givedat01", "SELECT gcnt FROM usergam WHERE userid=@id AND gnumber=1", "@id", id))
        Dim edited = "", clickable = True
        Dim upload = Dlg(Sub(d)
            Dim u As mitevik.data_up = d
            edited = u.LB4.Text
            ' While the upload runs (and lets clicks in), アップロード takes none.
            AddHandler u.LB1.TextChanged, Sub() If u.LB1.Text = "キャラアップロード中" Then clickable = u.CmdU.Enabled
            u.CmdU.PerformClick()
        End Sub)
        Using f As mitevik.cmenu = Ready(upload, DialogResult.Yes)
            f.MN250.PerformClick()
        End Using
        Assert.That(edited, [Is].EqualTo("23/12/01 12:00:00"))
        Assert.That(Ui.LastMessage(), [Is].EqualTo("処理結果|アップロードしました。"))
        Assert.That(clickable, [Is].False)
        ' Rows 1, 301 and 401 come back in that order: the stamp row, talk 1 with its voice bytes,
        ' and emoticon 1.
        Dim g = Db.Query("givedat01", "SELECT gnumber,guse,gtext,gdata,gcnt FROM usergam WHERE userid=@id AND gnumber IN (1,301,401) ORDER BY gnumber", "@id", id).Rows
        Assert.That({g(0)("gcnt"), g(1)("guse"), g(2)("gtext")}, [Is].EqualTo({count + 1, 1, "(=^・^=)"}))
        Assert.That(g(1)("gdata"), [Is].EqualTo(File.ReadAllBytes(wav)))
        Assert.That(Db.Value("givedat01", "SELECT cmdno FROM usersg WHERE userid=@id", "@id", id), [Is].EqualTo(800))
    End Sub

    <Test>
    Public Sub ControlAfterAnEditAsksForTheUploadFirst()
        Dim id = Bound()
        ' The server stamp is set back, so the local settings count as edited after the last
        ' upload.
        Exec("givedat01", "UPDATE usergam SET gtext='231201000000' WHERE userid=@id AND gnumber=1", "@id", id)
        Dim opened = ""
        ' OK answers the warning, and the next dialog's Name is recorded: it must be the upload
        ' screen.
        Using f As mitevik.cmenu = Ready(DialogResult.OK, Dlg(Sub(d) opened = d.Name))
            f.MN110.PerformClick()
        End Using
        Assert.That(Ui.Messages, [Is].EqualTo({"注意|アップロード後にデータ編集されています。" & vbCrLf & "アップロードしてください。"}))
        Assert.That(opened, [Is].EqualTo("data_up"))
    End Sub

    <Test>
    Public Sub IdRegistrationLocksAndReleasesTheId()
        Dim id = Bound()
        Dim state = ""
        ' Mono validates the mail box when the dialog closes: the user has entered an address.
        Dim lock = Dlg(Sub(d)
            ' CmdLL locks the ID and opens id_p1, which asks for a code and its confirmation.
            CType(d, mitevik.id_set).TXT6.Text = "me@example.com"
            CType(d, mitevik.id_set).CmdLL.PerformClick()
        End Sub)
        Dim code = Dlg(Sub(d)
            Dim p As mitevik.id_p1 = d
            p.TX1.Text = "Abcd1234"
            ' The confirmation differs in the last two digits, giving the mismatch box before the
            ' matching retry.
            p.TX2.Text = "Abcd1243"
            p.CmdU.PerformClick()
            p.TX2.Text = "Abcd1234"
            p.CmdU.PerformClick()
        End Sub)
        Dim release = Dlg(Sub(d)
            state = CType(d, mitevik.id_set).LB10.Text
            CType(d, mitevik.id_set).TXT6.Text = "me@example.com"
            CType(d, mitevik.id_set).CmdRR.PerformClick()
        End Sub)
        Dim again = Dlg(Sub(d)
            CType(d, mitevik.id_p2).TX1.Text = "Abcd1234"
            CType(d, mitevik.id_p2).CmdU.PerformClick()
        End Sub)
        Const q = "SELECT idlock,lockcode FROM userdata WHERE userid=@id"
        Try
            Using f As mitevik.cmenu = Ready(lock, code)
                f.MN310.PerformClick()
                Assert.That(Row("giveid", q, id), [Is].EqualTo({1, "Abcd1234"}))
                ' For the code Abcd1234, the last line holds its two four-character halves
                ' swapped.
                Assert.That(File.ReadAllLines(Dir("KANKYOU.REC")).Last(), [Is].EqualTo("""1234Abcd"""))
                ' New answers are queued mid-test for the second click: the release dialog, then
                ' id_p2 asking for the code.
                Ui.Answer(release, again)
                f.MN310.PerformClick()
            End Using
            Assert.That(state, [Is].EqualTo("設定中"))
            Assert.That(Row("giveid", q, id), [Is].EqualTo({0, ""}))
            Assert.That(Ui.Messages, [Is].EqualTo({"確認不一致|確認ｺｰﾄﾞが一致しません！", "処理結果|ロックしました。", "処理結果|解除しました。"}))
        Finally
            Exec("giveid", "UPDATE userdata SET idlock=0,lockcode='' WHERE userid=@id", "@id", id)
        End Try
    End Sub

    <Test>
    Public Sub IdRegistrationStoresTheMailAddress()
        Dim id = Bound()
        Dim mail = Dlg(Sub(d)
            CType(d, mitevik.id_set).TXT6.Text = "me@example.com"
            CType(d, mitevik.id_set).CmdUpd.PerformClick()
        End Sub)
        Try
            Using f As mitevik.cmenu = Ready(mail)
                f.MN310.PerformClick()
            End Using
            ' The connection report comes first, then the save. The address reaches both the
            ' server row and KANKYOU.REC.
            Assert.That(Ui.Messages, [Is].EqualTo({"通信結果|サーバー[127.0.0.1]に" & vbCrLf & "ID:[ " & id & " ] " & vbCrLf & "試用版ユーザーとして接続できました。", "登録|設定を登録しました。"}))
            Assert.That(Db.Value("giveid", "SELECT mailaddress FROM userdata WHERE userid=@id", "@id", id), [Is].EqualTo("me@example.com"))
            Assert.That(File.ReadAllText(Dir("KANKYOU.REC")), Does.Contain("""me@example.com"""))
        Finally
            Exec("giveid", "UPDATE userdata SET mailaddress=NULL WHERE userid=@id", "@id", id)
        End Try
    End Sub

    <Test>
    Public Sub IdRegistrationThatCannotBeSavedResetsTheSettingsOnce()
        Dim id = Bound()
        Dim mail = Dlg(Sub(d)
            CType(d, mitevik.id_set).TXT6.Text = "me@example.com"
            ' The save runs while Hold on KANKYOU.REC is in effect. The expected titles end in one
            ' settings reset and then the save.
            Using Hold(Dir("KANKYOU.REC"), 10)
                CType(d, mitevik.id_set).CmdUpd.PerformClick()
            End Using
        End Sub)
        Try
            Using f As mitevik.cmenu = Ready(mail)
                f.MN310.PerformClick()
            End Using
            Assert.That(Ui.Messages.Select(Function(m) m.Split("|"c)(0)), [Is].EqualTo({"通信結果", "エラー", "ほにまる", "エラー", "環境設定の初期化", "登録"}))
        Finally
            Exec("giveid", "UPDATE userdata SET mailaddress=NULL WHERE userid=@id", "@id", id)
        End Try
    End Sub

    <Test>
    Public Sub IdRegistrationOfAWrongIdKeepsTheBoundOne()
        Dim id = Bound()
        Dim wrong = Dlg(Sub(d)
            Dim s As mitevik.id_set = d
            s.TXT6.Text = "me@example.com"
            ' short is refused locally, with the warning box. nosuchid reaches the server and is
            ' reported unknown twice before the save box.
            s.TXT5.Text = "short"
            s.CmdUpd.PerformClick()
            s.TXT5.Text = "nosuchid"
            s.CmdUpd.PerformClick()
        End Sub)
        Using f As mitevik.cmenu = Ready(wrong)
            f.MN310.PerformClick()
        End Using
        Dim unknown = "未設定のID|サーバー[127.0.0.1]に接続できました。" & vbCrLf & "設定されていないIDです。" & vbCrLf & "ID:[ nosuchid ]"
        Assert.That(Ui.Messages, [Is].EqualTo({"警告|idが正しくありません。", unknown, unknown, "登録|設定を登録しました。"}))
        ' The refused ID never replaces the bound one, in the file or in UserCode.
        Assert.That(File.ReadAllText(Dir("KANKYOU.REC")), Does.Contain("""" & id & """"))
        Assert.That(mitevik.maru_c_main.UserCode, [Is].EqualTo(id))
    End Sub

    <Test>
    Public Sub InitialisationRestoresTheShippedSettings()
        Dim id = Bound()
        Dim reset = Dlg(Sub(d)
            ' CK1 must be ticked, and the button is driven by raising OnMouseDown rather than by
            ' PerformClick.
            CType(d, mitevik.init_set).CK1.Checked = True
            Raise(CType(d, mitevik.init_set).CmdU, "OnMouseDown", Mouse())
        End Sub)
        Try
            Using f As mitevik.cmenu = Ready(reset, DialogResult.Yes)
                File.WriteAllText(Dir("HONIDATA.REC"), "")
                f.MN320.PerformClick()
            End Using
            Assert.That(Ui.Messages.Select(Function(m) m.Split("|"c)(0)), [Is].EqualTo({"確認", "環境設定の初期化", "設定データの初期化", "処理結果"}))
            Dim k = File.ReadAllLines(Dir("KANKYOU.REC"))
            ' Index 5 is the ID line and index 10 the flag written as #FALSE# by Kankyou.
            Assert.That({k(5), k(10)}, [Is].EqualTo({"""startuser""", "#TRUE#"}))
            Assert.That(Honi(33), [Is].EqualTo("こんにちは"))
        Finally
            ' KanriInit points KANKYOU.REC at the maker's server: no later start may read it.
            Kankyou(id)
        End Try
    End Sub

    <Test>
    Public Sub SettingsFileSavedAndLoaded()
        Dim mru = Path.Combine(Setup.Work, "mine.mru")
        File.Delete(mru)
        Dim saveEditLoad = Dlg(Sub(d)
            CType(d, mitevik.maru_file).CmdS.PerformClick()
            Dim lines = File.ReadAllLines(mru)
            lines(33) = """読み込んだ"""
            File.WriteAllLines(mru, lines)
            CType(d, mitevik.maru_file).CmdL.PerformClick()
        End Sub)
        Using f As mitevik.cmenu = Ready(saveEditLoad, PickFile(mru), DialogResult.OK, PickFile(mru), DialogResult.Yes)
            f.MN120.PerformClick()
        End Using
        Assert.That(Ui.Messages, [Is].EqualTo({"処理結果|" & mru & "に保存しました。", "確認|設定データを" & mru & "の内容に置き換えます。" & vbCrLf & "よろしいですか？", "処理結果|" & mru & "を読み込みました。"}))
        Assert.That(Honi(33), [Is].EqualTo("読み込んだ"))
        Assert.That(mitevik.maru_c_main.TalkTxt(0), [Is].EqualTo("読み込んだ"))
        ' Both file name lines (indexes 8 and 9) now name the file saved and loaded.
        Assert.That(File.ReadAllLines(Dir("KANKYOU.REC")).Skip(8).Take(2), [Is].EqualTo({"""" & mru & """", """" & mru & """"}))
    End Sub

    <Test>
    Public Sub ExitClosesTheMenu()
        Using f As mitevik.cmenu = Ready()
            f.MN130.PerformClick()
            Assert.That(f.Visible, [Is].False)
        End Using
    End Sub

    <Test>
    Public Sub VersionCheckSaysTheVersionIsTheLatest()
        Using f As mitevik.cmenu = Ready()
            f.CmdVUP.PerformClick()
        End Using
        Assert.That(Ui.LastMessage(), [Is].EqualTo("バージョン確認|最新バージョンです。"))
    End Sub

    <Test>
    Public Sub VersionCheckStartsTheUpdaterBesideTheExe()
        ' The updater is looked for in mitevik's folder. The processes already running are noted,
        ' so only new ones are checked and killed.
        Dim updater = Path.Combine(Dir(), "marucvup.exe")
        Dim before = Processes(updater)
        Try
            ' A higher server version makes the check offer an update. The Finally block sets it
            ' back.
            Exec("giveid", "UPDATE usersystem SET maruversion1=109")
            Using f As mitevik.cmenu = Ready(DialogResult.Yes)
                f.CmdVUP.PerformClick()
            End Using
            Assert.That(Ui.LastMessage(), [Is].EqualTo("バージョン確認|新しいバージョンがあります。(Ver 1.09 ・ Upload 23/12/14)" & vbCrLf & "アップデートしますか？"))
            ' Pumps messages for 500 ms, giving the started process time to appear in /proc.
            Wait(500)
            Assert.That(Processes(updater).Except(before), [Is].Not.Empty)
        Finally
            Exec("giveid", "UPDATE usersystem SET maruversion1=108")
            For Each p In Processes(updater).Except(before)
                Process.GetProcessById(p).Kill()
            Next
        End Try
    End Sub

    ''' <summary>The ids of the processes whose command line names file.</summary>
    Private Shared Function Processes(file As String) As List(Of Integer)
        ' Scans /proc, so it works on Linux only. Numeric directory names are process IDs.
        Dim ids As New List(Of Integer)
        For Each p In IO.Directory.GetDirectories("/proc")
            Dim n As Integer
            Try
                ' Backslashes become slashes, so a Windows-style path in the command line still
                ' matches file. A process that exits mid-scan raises IOException and is skipped.
                If Integer.TryParse(Path.GetFileName(p), n) AndAlso IO.File.ReadAllText(Path.Combine(p, "cmdline")).Replace("\"c, "/"c).Contains(file) Then ids.Add(n)
            Catch ex As IOException
            End Try
        Next
        Return ids
    End Function

    <Test>
    Public Sub HelpOpensThePdf()
        ' The ComSpec stand-in hands the file to xdg-open; this one writes down what it was given.
        Dim bin = Path.Combine(Setup.Work, "mitevik-bin"), opened = Path.Combine(Setup.Work, "mitevik-opened.txt")
        ' Deleted first, so the wait loop only sees this run's result.
        File.Delete(opened)
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        IO.Directory.CreateDirectory(bin)
        ' The stub writes its first argument, the file to open, into the opened file.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Try
            ' bin goes first on PATH, so the stub is found before any other xdg-open.
            Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
            Using f As mitevik.cmenu = Ready()
                f.NM410.PerformClick()
            End Using
            ' Polls for up to 50 × 100 ms, which is five seconds, because the opener runs in
            ' another process.
            For i = 1 To 50
                If File.Exists(opened) Then Exit For
                Thread.Sleep(100)
            Next
            Assert.That(File.ReadAllText(opened).Trim(), [Is].EqualTo(Path.Combine(Dir(), "honicdoc.pdf")))
        Finally
            ' PATH is restored even if the menu or an assertion throws.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub
End Class
