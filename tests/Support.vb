Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs once for all tests: copies each program's output folder to a fresh work folder, starts
''' the SQL Server stand-in there on a fresh data folder, and points the stand-ins' logs,
''' ComSpec and the sound device at that folder.
''' </summary>
<SetUpFixture>
Public Class Setup
    Public Shared Root As String = Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", ".."))
    Public Shared Work As String
    Private Shared server As Process

    Public Shared Function Folder(program As String) As String
        Return Path.Combine(Work, program)
    End Function

    <OneTimeSetUp>
    Public Sub Start()
        ' A folder name with a space, as a user's folder may have.
        Work = Path.Combine(Path.GetTempPath(), "honi test-" & Process.GetCurrentProcess().Id)
        For Each p In {"mitevik", "cyvaren"}
            My.Computer.FileSystem.CopyDirectory(Path.Combine(Root, "out", p), Folder(p), True)
        Next
        Environment.SetEnvironmentVariable("MCI_LOG", Path.Combine(Work, "mci.log"))
        Environment.SetEnvironmentVariable("SAPI_LOG", Path.Combine(Work, "sapi.log"))
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(Root, "stubs", "cmd", "cmd.sh"))
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", Path.Combine(Root, "stubs", "alsa", "asound.conf"))
        Environment.SetEnvironmentVariable("SOUND_LOG", Path.Combine(Work, "sound.wav"))
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Root, "stubs", "sqlserver", "out", "sqlserver.exe") & """ """ & Path.Combine(Work, "db") & """") With {.UseShellExecute = False})
        For i = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", 1433)
                End Using
                Exit For
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf Resolve
    End Sub

    ' The programs and their stand-in assemblies load from the work folders, so that each
    ' program reads and writes its files there.
    Private Shared Function Resolve(sender As Object, e As ResolveEventArgs) As Assembly
        Dim name = New AssemblyName(e.Name).Name
        For Each p In {"mitevik", "cyvaren"}
            For Each ext In {".exe", ".dll"}
                Dim f = Path.Combine(Folder(p), name & ext)
                If File.Exists(f) Then Return Assembly.LoadFrom(f)
            Next
        Next
        Return Nothing
    End Function

    <OneTimeTearDown>
    Public Sub [Stop]()
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
        Try
            Directory.Delete(Work, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

''' <summary>Files as a test finds or leaves them.</summary>
Public Module Files
    ''' <summary>
    ''' Holds file open unshared, so that a program's save of it fails, until disposed or the seconds pass.
    ''' Mono empties the file before it finds it shared, so disposing also puts its bytes back.
    ''' </summary>
    Public Function Hold(file As String, seconds As Integer) As IDisposable
        Return New Held(file, seconds)
    End Function

    Private NotInheritable Class Held
        Implements IDisposable
        Private ReadOnly file As String
        Private ReadOnly bytes As Byte()
        Private ReadOnly stream As FileStream

        Public Sub New(file As String, seconds As Integer)
            Me.file = file
            bytes = IO.File.ReadAllBytes(file)
            stream = New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.None)
            Threading.Tasks.Task.Delay(seconds * 1000).ContinueWith(Sub(t) stream.Dispose())
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            stream.Dispose()
            IO.File.WriteAllBytes(file, bytes)
        End Sub
    End Class
End Module

''' <summary>
''' Answers the message boxes and dialogs that a handler opens, as a user would: a watcher
''' thread finds each modal form that opens and hands it, on the UI thread, to the next answer.
''' </summary>
Public Module Ui
    ''' <summary>Each message box seen: its caption, a bar, its text.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Also prints each message box (for the child process of Driver).</summary>
    Public Echo As Boolean
    Private ReadOnly answers As New Queue(Of Object)
    Private ReadOnly seen As New HashSet(Of Form)
    Private watcher As Thread

    ''' <summary>Queues answers: a DialogResult for a message box, an Action(Of Form) for a dialog.</summary>
    Public Sub Answer(ParamArray a() As Object)
        SyncLock answers
            For Each x In a
                answers.Enqueue(x)
            Next
        End SyncLock
        If watcher Is Nothing Then
            watcher = New Thread(AddressOf Watch) With {.IsBackground = True}
            watcher.Start()
        End If
    End Sub

    Public Sub Reset()
        SyncLock answers
            answers.Clear()
            Messages.Clear()
        End SyncLock
    End Sub

    ''' <summary>The last message box's text.</summary>
    Public Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    Private Sub Watch()
        Do
            Thread.Sleep(100)
            Dim open As New List(Of Form)
            Try
                For Each f As Form In Application.OpenForms
                    open.Add(f)
                Next
            Catch ex As InvalidOperationException
                Continue Do
            End Try
            For Each f In open
                If f.Modal AndAlso f.Visible AndAlso f.IsHandleCreated AndAlso Not seen.Contains(f) Then
                    seen.Add(f)
                    f.BeginInvoke(New Action(Sub() Handle(f)))
                End If
            Next
        Loop
    End Sub

    Private Sub Handle(f As Form)
        Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim isBox = textField IsNot Nothing
        Dim a As Object = Nothing
        SyncLock answers
            If answers.Count > 0 AndAlso (TypeOf answers.Peek() Is DialogResult) = isBox Then a = answers.Dequeue()
            If isBox Then Messages.Add(f.Text & "|" & CStr(textField.GetValue(f)))
            If isBox AndAlso Echo Then Console.WriteLine("MSGBOX " & f.Text & "|" & CStr(textField.GetValue(f)))
        End SyncLock
        If isBox Then
            f.DialogResult = If(a Is Nothing, DialogResult.OK, CType(a, DialogResult))
        ElseIf a IsNot Nothing Then
            CType(a, Action(Of Form))(f)
        Else
            f.Close()
        End If
    End Sub
End Module
