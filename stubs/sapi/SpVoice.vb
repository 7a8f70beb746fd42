' Stand-in for SAPI.SpVoice, the SAPI 5 text-to-speech COM object that the programs make with
' CreateObject and use late bound. Under Mono, CreateObject finds the class in the DLLs beside the
' exe by its ProgId. Speak appends "voice, volume, rate, text" as one tab-separated line to the file
' named by SAPI_LOG when that is set, and has espeak-ng say the text into a WAV file in the temp
' folder where espeak-ng is installed.
Namespace SpeechLib

    <Runtime.InteropServices.ProgId("SAPI.SpVoice")>
    Public Class SpVoice
        Private Shared ReadOnly Voices As New SpObjectTokens()

        Public Property Volume As Integer = 100     ' 0 to 100
        Public Property Rate As Integer = 0         ' -10 to 10
        Public Property Voice As SpObjectToken = Voices.Item(0)

        Public Function GetVoices(Optional RequiredAttributes As String = "", Optional OptionalAttributes As String = "") As SpObjectTokens
            Return Voices
        End Function

        ' Speaks synchronously (flags 0) and returns the SAPI stream number 1.
        Public Function Speak(Text As String, Optional Flags As Integer = 0) As Integer
            Dim log As String = Environment.GetEnvironmentVariable("SAPI_LOG")
            If Not String.IsNullOrEmpty(log) Then
                IO.File.AppendAllText(log, String.Join(vbTab, Voice.GetDescription(), Volume, Rate, Text) & vbLf)
            End If
            Dim txt As String = IO.Path.Combine(IO.Path.GetTempPath(), "sapi_speak.txt")
            IO.File.WriteAllText(txt, Text)
            ' espeak-ng's amplitude runs 0 to 200 (100 is normal) and its speed is in words per
            ' minute (175 is normal); SAPI rate 10 is three times as fast and -10 a third.
            Dim args As String = String.Format("-v {0} -a {1} -s {2} -w ""{3}"" -f ""{4}""", Voice.Language, Volume,
                CInt(175 * Math.Pow(3, Rate / 10)), IO.Path.ChangeExtension(txt, ".wav"), txt)
            Try
                Using p As Process = Process.Start(New ProcessStartInfo("espeak-ng", args) With {.UseShellExecute = False})
                    p.WaitForExit()
                End Using
            Catch ex As ComponentModel.Win32Exception
                ' espeak-ng is not installed: the text is only logged.
            End Try
            Return 1
        End Function
    End Class

    ' The voices this stand-in offers, one for each language the programs speak.
    Public Class SpObjectTokens
        Private ReadOnly tokens As SpObjectToken() = {
            New SpObjectToken("eSpeak NG Japanese", "ja"), New SpObjectToken("eSpeak NG English", "en")}

        Public ReadOnly Property Count As Integer
            Get
                Return tokens.Length
            End Get
        End Property

        Public Function Item(Index As Integer) As SpObjectToken
            Return tokens(Index)
        End Function
    End Class

    Public Class SpObjectToken
        Private ReadOnly description As String
        Friend ReadOnly Language As String

        Friend Sub New(description As String, language As String)
            Me.description = description
            Me.Language = language
        End Sub

        Public Function GetDescription(Optional Locale As Integer = 0) As String
            Return description
        End Function
    End Class

End Namespace
