' Test buttons for sound playback. Button1 opens voice01.wav from the application folder under the
' MCI alias MySound and plays it, Button2 stops and closes that alias, and Button3 queries its
' volume, so Buttons 2 and 3 act only on an alias Button1 has opened. Button4 plays the system
' beep and Button5 plays the same file through My.Computer.Audio. Error codes from mciSendString
' are not checked.
Imports System.IO

Public Class soundcheck

    ''' <summary>
    ''' ANSI entry point; a nonzero result is an MCI error code.
    ''' </summary>
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As UInt32, ByVal hwndCallback As Int32) As Integer

    Private Sub soundcheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'debug 用
        Dim path As String = My.Application.Info.DirectoryPath + "\voice01.wav"

        Dim cmd As String = String.Format("open ""{0}"" alias MySound", path)
        Dim flg As String = ""
        '何故か２個目の再生できない場合でも、voice１０２から１０００の  wavを。
        '重複したwavを置いておくと、１回目の再生がNGだが、重複したファイル数分。
        '連続再生でき、最後の１回の再生だけNGであるような
        '違うwavファイルは失敗する。２重以上で構成されたwavなら１回だけの再生はうまくいく。
        '１つのwavファイルの再生を念頭に作られているようだ。
        mciSendString(cmd, flg, 0, 0)
        cmd = "play MySound"
        flg = ""
        mciSendString(cmd, flg, 0, 0)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim cmd As String = "stop MySound"
        Dim flg As String = ""
        '閉じるコマンド
        mciSendString(cmd, flg, 0, 0)
        ' Closing frees the alias, so Button1 can open it again.
        cmd = "close MySound"
        flg = ""
        mciSendString(cmd, flg, 0, 0)

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim flg As String = New String(Chr(0), 255)
        Dim vol As String
        Dim cmd As String = "status MySound volume"
        mciSendString(cmd, flg, Len(flg), 0)
        ' MCI writes its reply into the NUL-filled buffer; removing the NULs leaves only the reply
        ' text.
        vol = Replace(flg, Chr(0), "")
        MsgBox(vol)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim path As String = My.Application.Info.DirectoryPath + "\voice01.wav"
        MsgBox(path)
        My.Computer.Audio.Play(path)
    End Sub
End Class
