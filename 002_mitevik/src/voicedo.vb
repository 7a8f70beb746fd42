' Shared MCI and speech helpers built on the ANSI mciSendString import from winmm.dll, through
' which the recording form also sends its commands. Playback keeps one fixed alias, MySound, and a
' global VoiceDoFlg, so a new file first stops and closes the previous one. VoiceWavClose stops
' and closes that same alias. VoiceAuto speaks text through a late-bound SAPI voice instead, and
' GetSoundStatus asks MCI for the mode of a given alias or file.
Option Explicit On
Imports System.Runtime.InteropServices

Module voicedo


    ' ===========================================================================
    '       MCIコマンドを使えるようにする宣言(winmm.dll)
    ' ===========================================================================
    <DllImport("winmm.dll", _
        EntryPoint:="mciSendStringA", _
        CharSet:=CharSet.Ansi, _
        SetLastError:=True, _
        ExactSpelling:=True)> _
    Public Function mciSendString( _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpstrCommand As String, _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpstrReturnString As String, _
        ByVal uReturnLength As UInteger, _
        ByVal hwndCallback As Integer) As Integer
    End Function

    ' ===========================================================================
    '       録音コマンド保存先指定用定数の定義
    ' ===========================================================================
    Private Property SampleRate As Integer = 44100
    Private Property BitperSample As Integer = 16
    Private Property Channels As Short = 1
    Private Property PathWaveFile As String = My.Application.Info.DirectoryPath + "\mk1.wav"


    'Wavの再生開始
    Sub VoiceWavGo(ByVal D1 As String, ByVal N1 As Short, ByVal N2 As Short)
        Dim Cmnd As String
        Dim Ret_C As String

        'すでに読み込んでいれば、一度閉じる
        If VoiceDoFlg Then
            ' VoiceDoFlg is raised after every play and not cleared in this module, so from the
            ' second call on, the old alias is always stopped and closed first.
            Cmnd = "stop " + "MySound"
            Ret_C = ""
            mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
            Cmnd = "close " + "MySound"
            Ret_C = ""
            mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
        End If
        Application.DoEvents()      'メッセージを処理する
        ' D1 is quoted, so a path with spaces stays one argument.
        Cmnd = "Open """ + D1 + """ alias " + "MySound type mpegvideo"
        Ret_C = ""
        mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
        '対象の音声WAVを開く
        Cmnd = "setaudio MySound volume to " + N1.ToString
        Ret_C = ""
        mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
        '再生
        Cmnd = "play " + "MySound"
        '結果の値が入る
        Ret_C = ""
        '再生
        mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
        VoiceDoFlg = True
    End Sub

    'Wavの再生Stop
    Sub VoiceWavClose()
        Dim Cmnd As String
        Dim Ret_C As String

        ' VoiceDoFlg is left unchanged, so the next VoiceWavGo still sends stop and close before
        ' reopening.
        Cmnd = "stop " + "MySound"
        Ret_C = ""
        mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
        Cmnd = "close " + "MySound"
        Ret_C = ""
        mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)
    End Sub
    ' ===========================================================================
    '       トーク化したい場合に利用。
    ' ===========================================================================
    Sub VoiceAuto(ByVal D1 As String, ByVal N1 As Short, ByVal N2 As Short)
        Dim Sob As Object

        ' CreateObject binds late, so volume, rate and Speak resolve at run time. Speak with no
        ' flags returns only after the text has been spoken.
        Sob = CreateObject("SAPI.SpVoice")
        Sob.volume = N1             'ゴーストの音量を反映させる。
        Sob.rate = N2
        Sob.Speak(D1)
        ' Each call creates its own voice and releases it once speaking ends.
        If Runtime.InteropServices.Marshal.IsComObject(Sob) Then Runtime.InteropServices.Marshal.ReleaseComObject(Sob)
        Sob = Nothing
    End Sub
    '確認方法
    Public Function GetSoundStatus(ByVal FileName As String) As String
        Dim Temp As String
        ' The buffer is pre-filled to 20 characters, and that length is what MCI is told it may
        ' fill.
        Temp = Space(20)
        mciSendString("status """ & FileName & """ mode", Temp, CType(Len(Temp), UInteger), 0)
        ' Text is cut at the null character, and the result is upper-cased for comparison.
        ' An alias that is not open gets no answer, so the text then has no null character at all.
        Temp = Left(Temp, InStr(1, Temp & vbNullChar, vbNullChar) - 1)
        GetSoundStatus = UCase(Temp)
    End Function

End Module
