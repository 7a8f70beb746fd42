' Plays audio files through the Windows MCI string interface and speaks text through the SAPI
' speech engine. VoiceWavGo and VoiceWavClose share one MCI device under the alias MySound. The
' shared flag VoiceDoFlg records whether that device is open, so a new playback first stops and
' closes the previous one. VoiceAuto creates a new SAPI voice for each call, applies volume and
' rate, and releases it after speaking.
Imports System.Runtime.InteropServices
Module voicedo

#Region "MCIコントロール"

    'MCIの宣言
    Public Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As UInt32, ByVal hwndCallback As Integer) As Integer

#End Region

    '録音設定----------
    Private Property SampleRate As Integer = 44100    '録音のサンプル数
    ''' <summary>
    ''' At these settings one second of audio takes 44100 × 2 bytes × 1 channel = 88200 bytes.
    ''' </summary>
    Private Property BitperSample As Integer = 16     '1サンプルの分解能
    Private Property Channels As Short = 1            '録音のチャンネル数

    'パラメータ設定
    '----WAVファイルパス
    Private Property PathWaveFile As String = My.Application.Info.DirectoryPath & "\mk1.wav"

    'WAV再生
    Public Sub VoiceWavGo(ByVal D1 As String, N1 As Short, N2 As Short)
        Dim IR As String, RE As String

        ' MCI will not open a second device under an alias that is still in use, so the earlier
        ' MySound is closed first.
        If VoiceDoFlg Then
            VoiceDoFlg = False
            IR = "stop MySound"
            RE = ""
            Call mciSendString(IR, RE, 0, 0)           '停止コマンド

            RE = "close MySound"
            IR = ""
            Call mciSendString(RE, IR, 0, 0)           '閉じるコマンド

        End If

        Call Application.DoEvents()

        ' The mpegvideo device type also opens compressed files such as MP3, not only WAV.
        ' The path is quoted, so a path with spaces stays one argument.
        IR = "Open """ + D1 + """ alias MySound type mpegvideo"
        RE = ""
        ' An empty buffer with length 0 asks for no reply text, and the returned error code is not
        ' checked.
        Call mciSendString(IR, RE, 0, 0)           '開くコマンド

        RE = "setaudio MySound volume to " & N1
        IR = ""
        Call mciSendString(RE, IR, 0, 0)           '音量

        IR = "play MySound"
        RE = ""
        Call mciSendString(IR, RE, 0, 0)           '再生コマンド
        ' Marks the alias as open so that the next call closes it before reopening.
        VoiceDoFlg = True

    End Sub

    '停止
    Public Sub VoiceWavClose()
        VoiceDoFlg = False
        Dim IR As String, RE As String
        IR = "stop MySound"
        RE = ""
        Call mciSendString(IR, RE, 0, 0)           '停止コマンド

        RE = "close MySound"
        IR = ""
        Call mciSendString(RE, IR, 0, 0)           '閉じるコマンド

    End Sub


    '音声エンジン
    Public Sub VoiceAuto(ByVal D1 As String, N1 As Short, N2 As Short)
        Dim SAPISpVoice = CreateObject("SAPI.SpVoice")
        SAPISpVoice.volume = N1
        SAPISpVoice.rate = N2
        ' Speak with default flags blocks until the text has been spoken, so releasing the object
        ' afterwards does not cut the speech short.
        SAPISpVoice.Speak(D1)
        If Marshal.IsComObject(SAPISpVoice) Then Marshal.ReleaseComObject(SAPISpVoice)
        SAPISpVoice = Nothing
    End Sub


End Module
