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
    Public Function Main(args As String()) As Integer
        Dim domain = AppDomain.CreateDomain("updater")
        domain.SetData("args", args)
        domain.DoCallBack(AddressOf Run)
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
End Module
