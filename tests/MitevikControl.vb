''' <summary>
''' mitevik's control screen (menu 操作, main): each control writes its columns and cmdno into the
''' user's usersg row. The test plays cyvaren's display: it sets the row as the display leaves it on
''' opening (777 and the sizes it writes), and answers each command with 0 as the display does.
''' </summary>
<TestFixture>
Public Class MitevikControl
    Private Shared id As String
    Private ReadOnly rows As New List(Of DataRow)
    ''' <summary>Leaves the screen open when the drive ends, for the screen to close itself.</summary>
    Private leaveOpen As Boolean

    ''' <summary>Uploads (so that 操作 opens the screen), sets the row as the display leaves it, opens the
    ''' screen from the menu and drives it; the screen's boxes and dialogs get the answers given.</summary>
    Private Sub Screen(drive As Action(Of Form), ParamArray answers() As Object)
        rows.Clear()
        Using f As mitevik.cmenu = Ready(Dlg(Sub(d) CType(d, mitevik.data_up).CmdU.PerformClick()), DialogResult.Yes)
            id = mitevik.maru_c_main.UserCode
            f.MN250.PerformClick()
            Displayed()
            Ui.Reset()
            Dim screen As Action(Of Form) = Sub(d)
                Sent()
                d.Refresh()
                drive(d)
                If Not leaveOpen AndAlso Not d.IsDisposed Then d.Close()
            End Sub
            Ui.Answer(New Object() {screen}.Concat(answers).ToArray())
            f.MN110.PerformClick()
        End Using
        leaveOpen = False
    End Sub

    Private Shared Sub Displayed(Optional cmdno As Integer = 777)
        Exec("givedat01", "UPDATE usersg SET cmdno=@c,mainxx=0,mainyy=0,mainww=1280,mainhh=1024,gamww=1280,gamhh=1024," &
             "chaxx=100,chayy=100,chaww=300,chahh=300,manxx=400,manyy=100,manww=100,manhh=100,talkxx=100,talkyy=500,kaoxx=500,kaoyy=100 WHERE userid=@id",
             "@c", cmdno, "@id", id)
    End Sub

    ''' <summary>Keeps the row as the last command left it, then answers as the display does (cmdno 0).</summary>
    Private Sub Sent()
        Application.DoEvents()
        rows.Add(Db.Query("givedat01", "SELECT * FROM usersg WHERE userid=@id", "@id", id).Rows(0))
        Exec("givedat01", "UPDATE usersg SET cmdno=0 WHERE userid=@id", "@id", id)
    End Sub

    ''' <summary>The rows kept after the opening one: column of each.</summary>
    Private Function Col(name As String) As Object()
        Return rows.Skip(1).Select(Function(r) r(name)).ToArray()
    End Function

    Private Shared Sub Drag(c As Control)
        Raise(c, "OnMouseDown", Mouse())
        Raise(c, "OnMouseMove", Mouse(x:=15, y:=25))
        Raise(c, "OnMouseUp", Mouse(x:=15, y:=25))
    End Sub

    <Test>
    Public Sub ArrowsAndDragsMoveThePieces()
        Screen(Sub(d)
            Dim m As mitevik.main = d
            Raise(m.CmdUU, "OnMouseDown", Mouse())
            Sent()
            Raise(m.TGLB1, "OnClick", EventArgs.Empty)
            Raise(m.CmdRR, "OnMouseDown", Mouse(MouseButtons.Right))
            Sent()
            For Each c As Control In {m.PCX1, m.PCX2, m.LBH1, m.LBH2}
                Drag(c)
                Sent()
            Next
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({10, 10, 10, 40, 80, 130}))
        ' ↑ (left button, 15 dots) moves the character alone; → (right button, 1 dot) with アイテムLOCK moves all.
        Assert.That({Col("chayy")(0), Col("talkyy")(0)}, [Is].EqualTo({85, 500}))
        Assert.That({Col("chaxx")(1), Col("talkxx")(1), Col("manxx")(1), Col("kaoxx")(1)}, [Is].EqualTo({101, 101, 401, 501}))
        ' A drag of 10 by 20 screen dots moves the piece by that many dots of the display (x 1024/360).
        For Each p In {"cha", "man", "talk", "kao"}
            Dim i = Array.IndexOf({"cha", "man", "talk", "kao"}, p) + 3
            Assert.That(CInt(rows(i)(p & "xx")) - CInt(rows(i - 1)(p & "xx")), [Is].InRange(25, 33), p)
            Assert.That(CInt(rows(i)(p & "yy")) - CInt(rows(i - 1)(p & "yy")), [Is].InRange(54, 60), p)
        Next
    End Sub
    ''' <summary>Turns the wheel one notch up with the pointer over c, through the X server as a mouse does.</summary>
    Private Shared Sub WheelUp(c As Control)
        Dim p = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
        Using x = Process.Start("xdotool", "mousemove " & p.X & " " & p.Y & " click 4")
            Do Until x.HasExited
                Application.DoEvents()
            Loop
        End Using
        Wait(300)
    End Sub

    <Test>
    Public Sub WheelsZoomThePieces()
        Screen(Sub(d)
            Dim m As mitevik.main = d
            For Each c In {m.PCX1, m.PCX2, m.LBH1, m.LBH2}
                WheelUp(c)
                Sent()
            Next
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({20, 50, 90, 140}))
        ' 5 % up from the character's 300 dots, 4 % up for the mark, 4 points up for the fonts.
        Assert.That({Col("chazoom")(0), Col("chaww")(0), Col("chahh")(0), Col("manzoom")(1)}, [Is].EqualTo({105, 315, 315, 104}))
        Assert.That({Col("talkfontsize")(2), Col("kaofontsize")(3)}, [Is].EqualTo({CInt(rows(0)("talkfontsize")) + 4, CInt(rows(0)("kaofontsize")) + 4}))
    End Sub

    <Test>
    Public Sub PickersSendTheChosenPiece()
        Dim shown As New List(Of Object)
        Screen(Sub(d)
            Dim m As mitevik.main = d
            For Each name In {"PIC3", "PXC3", "LT5", "LX7"}
                Raise(m.Controls(name), "OnMouseClick", Mouse())
                Sent()
            Next
            shown.AddRange({m.PCX1.Image Is CType(m.Controls("PIC3"), PictureBox).Image, m.LBH1.Text, m.LBH2.Text})
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({30, 60, 100, 150}))
        Assert.That({Col("chano")(0), Col("manno")(1), Col("talkno")(2), Col("kaono")(3)}, [Is].EqualTo({3, 3, 5, 7}))
        Assert.That(shown, [Is].EqualTo({True, mitevik.maru_c_main.TalkTxt(5), mitevik.maru_c_main.KaoTxt(7)}))
    End Sub

    <Test>
    Public Sub HideAndShowTheCharacterAndTheMark()
        Dim labels = ""
        Screen(Sub(d)
            Dim m As mitevik.main = d
            For Each b In {m.BTX1, m.BTX1, m.BTX2, m.BTX2}
                b.PerformClick()
                labels &= b.Text & ","
                Sent()
            Next
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({32, 30, 62, 60}))
        Assert.That(labels, [Is].EqualTo("キャラ表示,キャラ非表示,漫符表示,漫符非表示,"))
    End Sub

    <Test>
    Public Sub FontsAndColoursOfTalkAndEmoticon()
        Screen(Sub(d)
            Dim m As mitevik.main = d
            m.CmdTf.PerformClick()
            Sent()
            m.CmdKf.PerformClick()
            Sent()
            Raise(m.Controls("LC0"), "OnMouseClick", Mouse())
            Sent()
            Raise(m.Controls("LC4"), "OnMouseClick", Mouse(MouseButtons.Right))
            Sent()
        End Sub, FontAnswer("48", "Bold"), FontAnswer("24", "Regular"), ColorAnswer())
        Assert.That(Col("cmdno"), [Is].EqualTo({90, 140, 90, 140}))
        Assert.That({Col("talkfontsize")(0), Col("talkfontbold")(0), Col("kaofontsize")(1), Col("kaofontbold")(1)}, [Is].EqualTo({48, 1, 24, 0}))
        ' The emoticon font leaves the talk font as it was; a left click sends the colour of its box.
        Assert.That({Col("talkfontsize")(2), Col("talkfontcol")(2)}, [Is].EqualTo({48, ColorTranslator.ToOle(Color.SaddleBrown)}))
        Assert.That(Col("kaofontcol")(3), [Is].EqualTo(ColorTranslator.ToOle(Color.Blue)))
        ' The talk font is saved at once, the chosen colour when the screen closes (HONIDATA.REC lines 98, 121).
        Assert.That({Honi(98), Honi(121)}, [Is].EqualTo({"48", CStr(ColorTranslator.ToOle(Color.Blue))}))
    End Sub

    ''' <summary>Answers a font dialog: size and style picked from its lists, then OK.</summary>
    Private Shared Function FontAnswer(size As String, style As String) As Action(Of Form)
        Return Sub(d)
            For Each l In All(d).OfType(Of ListBox)()
                If l.FindStringExact("Bold") >= 0 Then l.SelectedIndex = l.FindStringExact(style)
                If l.FindStringExact("48") >= 0 Then l.SelectedIndex = l.FindStringExact(size)
            Next
            All(d).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        End Sub
    End Function

    ''' <summary>Answers a colour dialog: the blue box of its basic colours, then OK.</summary>
    Private Shared Function ColorAnswer() As Action(Of Form)
        Return Sub(d)
            Dim blue = All(d).First(Function(c) c.GetType().Name = "SmallColorControl" AndAlso
                                        CType(c.GetType().GetProperty("InternalColor").GetValue(c), Color).ToArgb() = Color.Blue.ToArgb())
            Raise(blue, "OnClick", EventArgs.Empty)
            All(d).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        End Sub
    End Function

    <Test>
    Public Sub FreeTextSentAndSpokenByTheComputer()
        Screen(Sub(d)
            Dim m As mitevik.main = d
            m.NiniTxt.Text = "おはよう"
            Raise(m.NiniTxt, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Sent()
            m.NiniTxt.Text = "こんばんは"
            m.CmdVA.PerformClick()
            Sent()
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({120, 122}))
        Assert.That(Col("talktxt"), [Is].EqualTo({"おはよう", "こんばんは"}))
        Assert.That(Col("sndvol")(0), [Is].EqualTo(mitevik.maru_c_main.SndVol2))
        Assert.That({Col("pcsndvol")(1), Col("pcsndspeed")(1)}, [Is].EqualTo({mitevik.maru_c_main.PCSndVol1, mitevik.maru_c_main.PCSndSpeed2}))
    End Sub

    <Test>
    Public Sub RecordedVoiceIsSentThroughTheServer()
        Screen(Sub(d)
            Dim m As mitevik.main = d
            m.NiniTxt.Text = "録音です"
            m.CmdVB.PerformClick()
            Sent()
        End Sub, Dlg(Sub(d)
                         Wait(800)
                         CType(d, mitevik.voice_lv).CmdU.PerformClick()
                     End Sub))
        Assert.That(Col("cmdno"), [Is].EqualTo({124}))
        Dim g = Db.Query("givedat01", "SELECT gdata,guse,gtext FROM usergam WHERE userid=@id AND gnumber=501", "@id", id).Rows(0)
        Assert.That({g("guse"), g("gtext")}, [Is].EqualTo({1, "録音です"}))
        Assert.That(g("gdata"), [Is].EqualTo(File.ReadAllBytes(Dir("mk1.wav"))))
        Assert.That(Text.Encoding.ASCII.GetString(CType(g("gdata"), Byte()), 0, 4), [Is].EqualTo("RIFF"))
    End Sub

    <Test>
    Public Sub TalkEmoticonAndMarkDialogs()
        Dim typed = ""
        Screen(Sub(d)
            Dim m As mitevik.main = d
            For Each b In {m.CmdTalkSet, m.CmdKaoSet, m.CmdManSet, m.CmdManSet}
                b.PerformClick()
                Sent()
            Next
        End Sub,
        Dlg(Sub(d)
                Dim t As mitevik.dlgtalk = d
                t.DmUP1.SelectedItem = "7"
                t.OP2.Checked = True
                t.CmdOK.PerformClick()
            End Sub),
        Dlg(Sub(d)
                ' Typed text that is no number is put back at OK, and the dialog stays.
                CType(d, mitevik.dlgkao).DmUP1.Text = "x"
                Try
                    CType(d, mitevik.dlgkao).CmdOK.PerformClick()
                    typed = CType(d, mitevik.dlgkao).DmUP1.Text & "|" & d.Visible
                Catch ex As Exception
                    typed = ex.Message
                End Try
                CType(d, mitevik.dlgkao).DmUP1.SelectedItem = "8"
                CType(d, mitevik.dlgkao).CmdOK.PerformClick()
            End Sub),
        Dlg(Sub(d)
                CType(d, mitevik.dlgman).DmUP1.SelectedItem = "9"
                CType(d, mitevik.dlgman).CmdOK.PerformClick()
            End Sub))
        ' The last mark dialog is closed without OK: nothing is sent.
        Assert.That(Col("cmdno"), [Is].EqualTo({110, 160, 70, 0}))
        Assert.That({Col("talktm")(0), Col("talkhyo1")(0), Col("kaotm")(1), Col("mantm")(2)}, [Is].EqualTo({7, 1, 8, 9}))
        Assert.That(typed, [Is].EqualTo("5|True"))
    End Sub

    <Test>
    Public Sub DisplayModesOfTalkEmoticonAndMark()
        Screen(Sub(d)
            Dim m As mitevik.main = d
            For Each o In {m.OX2, m.OX5, m.OX9}
                o.Checked = True
                Sent()
            Next
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({92, 142, 72}))
        Assert.That({Col("talkhyo2")(0), Col("kaohyo1")(1), Col("manhyo1")(2)}, [Is].EqualTo({1, 1, 2}))
    End Sub

    <Test>
    Public Sub BackgroundIsReadFromTheServer()
        Dim label = ""
        Screen(Sub(d)
            Dim m As mitevik.main = d
            m.BTX3.PerformClick()
            label = m.BTX3.Text
            Sent()
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({502}))
        Assert.That(label, [Is].EqualTo("背景非表示"))
        Dim stored = CType(Db.Value("givedat01", "SELECT gdata FROM usergam WHERE userid=@id AND gnumber=502", "@id", id), Byte())
        Using i = Image.FromStream(New MemoryStream(stored))
            Assert.That(mitevik.maru_c_main.HaikeiNow.Size, [Is].EqualTo(i.Size))
        End Using
    End Sub

    <Test>
    Public Sub ReadIntervalOfTheDisplay()
        Screen(Sub(d)
            CType(d, mitevik.main).DmUP1.SelectedItem = "5"
            Sent()
        End Sub)
        Assert.That(Col("cmdno"), [Is].EqualTo({820}))
        Assert.That(Col("readtime"), [Is].EqualTo({5}))
    End Sub

    <Test>
    Public Sub InfoUpdateReloadAndExitOfTheDisplay()
        Dim reopened = False
        Screen(Sub(d)
            Dim m As mitevik.main = d
            For Each b In {m.BT01, m.BT02, m.BT04}
                b.PerformClick()
                Sent()
            Next
            ' The display starts again (777) once the screen is idle; 再読み込み then opens the screen anew.
            Do Until m.LB10.Text = "通信 IDLE"
                Wait(50)
            Loop
            Displayed()
            m.BT03.PerformClick()
        End Sub, DialogResult.OK, DialogResult.Yes, DialogResult.Yes, DialogResult.Yes, Dlg(Sub(d) reopened = True))
        Assert.That(Col("cmdno"), [Is].EqualTo({0, 800, 895}))
        Assert.That(Ui.Messages(0), Does.StartWith("操られ側情報|解像度    : 1280x1024" & vbCrLf & "領域   XY : 0.0 / WH : 1280x1024"))
        Assert.That(reopened, [Is].True)
    End Sub

    <Test>
    Public Sub ScreenClosesWhenTheDisplayEnds()
        leaveOpen = True
        Screen(Sub(d)
            Raise(CType(d, mitevik.main).CmdUU, "OnMouseDown", Mouse())
            Exec("givedat01", "UPDATE usersg SET cmdno=999 WHERE userid=@id", "@id", id)
            ' A move pressed before the screen has seen it: the screen closes and sends nothing.
            Raise(CType(d, mitevik.main).CmdUU, "OnMouseDown", Mouse())
        End Sub)
        Assert.That(Ui.Messages, [Is].EqualTo({"確認|操られ側が終了しました。" & vbCrLf & "処理を終了します。"}))
        Assert.That(Db.Value("givedat01", "SELECT cmdno FROM usersg WHERE userid=@id", "@id", id), [Is].EqualTo(999))
    End Sub

    <Test>
    Public Sub ScreenOpensOnlyWhenTheDisplayRuns()
        Using f As mitevik.cmenu = Ready(Dlg(Sub(d) CType(d, mitevik.data_up).CmdU.PerformClick()), DialogResult.Yes)
            id = mitevik.maru_c_main.UserCode
            f.MN250.PerformClick()
            Displayed(999)
            Ui.Reset()
            f.MN110.PerformClick()
        End Using
        Assert.That(Ui.Messages, [Is].EqualTo({"状態|ほにまる(操られ)が起動していません。" & vbCrLf & "ほにまる(操られ)を起動してから操作を開始してください"}))
    End Sub
End Class
