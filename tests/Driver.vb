Imports System.Reflection

''' <summary>
''' Runs a job whose last step ends the process (the updaters' 実行 ends with End) in a child
''' process: tests.exe UPDATER FOLDER opens that updater's form from FOLDER, ticks 実行ロック and
''' clicks 実行, printing each message box it answers. It runs in a domain of its own, where the
''' updater (and not tests.exe) is the program whose folder My.Application names, as in NUnit.
''' The program that the updater starts prints when its menu is shown (Mono's trace of the Shown
''' handlers), so that a test can see it come up.
''' </summary>
Public Module Driver
    ''' <summary>How a test starts tests.exe NAME FOLDER as a child process, its output redirected.</summary>
    Public Function Child(name As String, folder As String) As ProcessStartInfo
        Return New ProcessStartInfo("mono", """" & GetType(Driver).Assembly.Location & """ " & name & " """ & folder & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
    End Function

    Public Function Main(args As String()) As Integer
        Dim domain = AppDomain.CreateDomain("updater")
        domain.SetData("args", args)
        domain.DoCallBack(If(args(0) = "cyvaren", New CrossAppDomainDelegate(AddressOf Reset), AddressOf Run))
        Return 3
    End Function

    Private Sub Run()
        Dim args = CType(AppDomain.CurrentDomain.GetData("args"), String())
        Dim program = Assembly.LoadFrom(Path.Combine(args(1), args(0) & ".exe"))
        Dim form = CType(program.CreateInstance(args(0) & ".maruv"), Form)
        Ui.Echo = True
        Ui.Answer()
        form.Show()
        Application.DoEvents()
        CType(form.Controls.Find("CK1", True)(0), CheckBox).Checked = True
        Environment.SetEnvironmentVariable("MONO_ENV_OPTIONS", "--trace=M:mitevik.cmenu:cmenu_Shown,M:cyvaren.smenu:smenu_Shown")
        CType(form.Controls.Find("CmdU", True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' tests.exe cyvaren FOLDER starts cyvaren as its exe does (its application framework and message
    ''' loop), runs 環境 > 初期化 with 実行ロック ticked and Yes, and prints when the message loop returns.
    ''' </summary>
    Private Sub Reset()
        Dim args = CType(AppDomain.CurrentDomain.GetData("args"), String())
        Dim program = Assembly.LoadFrom(Path.Combine(args(1), "cyvaren.exe"))
        ' Its resources ask for System.Resources.Extensions 4.0.0.0, which its .config redirects to the one beside it.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e)
                                                                Dim f = Path.Combine(args(1), New AssemblyName(e.Name).Name & ".dll")
                                                                Return If(File.Exists(f), Assembly.LoadFrom(f), Nothing)
                                                            End Function
        Ui.Echo = True
        Ui.Answer(DialogResult.OK, New Action(Of Form)(Sub(d)
                                                           CType(d.Controls("CK1"), CheckBox).Checked = True
                                                           CType(d.Controls("CmdU"), Button).PerformClick()
                                                       End Sub), DialogResult.Yes, DialogResult.OK, DialogResult.Yes)
        Dim t As New Windows.Forms.Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count <> 1 OrElse Not Application.OpenForms(0).Visible Then Return
                               t.Stop()
                               Dim menu = CType(Application.OpenForms(0).Controls("MenuStrip1"), MenuStrip).Items("EnvironmentMenu")
                               CType(menu, ToolStripMenuItem).DropDownItems("ResetItem").PerformClick()
                           End Sub
        t.Start()
        program.EntryPoint.Invoke(Nothing, {New String() {}})
        Console.WriteLine("message loop returned")
    End Sub
End Module
