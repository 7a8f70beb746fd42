''' <summary>
''' Records a mono 16-bit 44.1 kHz wave through MCI command strings into mk2.wav in the application
''' folder, then offers to copy it to a file the user picks. CmdA toggles between starting and
''' stopping, steered by RokuonFL, while TM1 blinks the status label and fills the progress bar.
''' When the tick limit is reached, the timer closes the form, and the Closed handler tears down
''' audio if RokuonFL is still set. CmdB plays mk2.wav back, CmdStp abandons a recording, CmdC opens
''' the sound control panel, and Settei_Init returns the controls to the idle state.
''' </summary>
Public Class voice_on
    Private frgCtrl As Boolean
    Private VEndFlg As Boolean
    ''' <summary>
    ''' Counts timer ticks since recording started and drives the progress bar and the time limit;
    ''' only Settei_Init resets it to zero.
    ''' </summary>
    Private TmCnt As Short

    ''' <summary>
    ''' These three values feed both the MCI format command and the byte rates derived from them in
    ''' CmdA_Click.
    ''' </summary>
    Private Property SampleRate As Integer = 44100
    Private Property BitperSample As Integer = 16
    Private Property Channels As Short = 1
    Private Property PathWaveFile As String = My.Application.Info.DirectoryPath & "\mk1.wav"

    Private WavFLnam As String
    ''' <summary>
    ''' True while recording, so CmdA_Click takes the stop-and-save branch and the Closed handler
    ''' releases audio.
    ''' </summary>
    Private RokuonFL As Boolean
    Private sgtime As Date

    Private Sub voice_on_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LB3.Text = "待機中"
        RokuonFL = False

    End Sub

    Private Sub CmdA_Click(sender As Object, e As EventArgs) Handles CmdA.Click

        Dim retint As Short
        Dim cmdstr As String
        Dim avebytespersec, alignment As Integer

        Dim PathSaveWaveFile As String = My.Application.Info.DirectoryPath & "\mk2.wav"



        LB3.BackColor = Drawing.Color.MistyRose
        If Not RokuonFL Then

            'Timer有効
            TM1.Enabled = True
            'レコード設定
            CmdStp.Visible = True
            CmdA.Text = "保存(&B)"
            CmdB.Enabled = False
            CmdC.Enabled = False
            RokuonFL = True
            LB3.Text = "録音中"
            ' With 16 bits, 1 channel and 44100 Hz, this gives 16*1*44100/8 = 88200 bytes per
            ' second, and the next line gives a block alignment of 16*1/8 = 2 bytes.
            avebytespersec = CInt(BitperSample * Channels * SampleRate / 8)
            alignment = CInt(BitperSample * Channels / 8)
            ' The alias must be opened before this format command is sent, and the format must be
            ' set before recording starts; otherwise the settings have no device to apply to.
            cmdstr = "set file time format milliseconds channels " & CStr(Channels) & " "
            cmdstr = cmdstr & "samplespersec " & SampleRate & " "
            cmdstr = cmdstr & "bytespersec " & avebytespersec & " "
            cmdstr = cmdstr & "alignment " & alignment & " "
            cmdstr = cmdstr & "bitspersample " & BitperSample

            'ファイルを開く
            voicedo.mciSendString("open new type waveaudio alias file", "", 0, 0)

            '録音するためのオーディオ ファイル フォーマットを設定する
            voicedo.mciSendString(cmdstr, "", 0, 0)

            '録音をスタート
            voicedo.mciSendString("record file", "", 0, 0)
        Else
            ' The recording is stopped before it is saved, and closing afterwards releases the
            ' "file" alias so the next open can reuse it.
            CmdA.Text = "録音(&A)"

            RokuonFL = False

            '録音を停止
            voicedo.mciSendString("stop file", "", 0, 0)

            '録音したデータを保存
            voicedo.mciSendString("save file """ & PathSaveWaveFile & """", "", 0, 0)

            'ファイルを閉じる
            voicedo.mciSendString("close file", "", 0, 0)

            'Timer無効
            TM1.Enabled = False
            'レコード設定
            RokuonFL = False
            LB3.Text = "待機中"
            ' CmdB stays disabled here; every path through the dialog below re-enables it through
            ' Settei_Init.
            CmdC.Enabled = True

            Dim SF1 As New SaveFileDialog()
            SF1.FileName = ""
            SF1.InitialDirectory = My.Application.Info.DirectoryPath
            SF1.Filter = "wavファイル(*.wav|*.wav"
            SF1.FilterIndex = 1

            '説明タイトル
            SF1.Title = "保存先のファイルを登録または選択してください"

            SF1.RestoreDirectory = True

            '既に存在するファイル名を指定したとき警告する。
            'デフォルトでTrueなので指定する必要はない
            SF1.OverwritePrompt = True

            '存在しないパスが指定されたとき警告を表示する
            'デフォルトでTrueなので指定する必要はない
            SF1.CheckPathExists = True

            'ダイアログを表示する
            If SF1.ShowDialog() = DialogResult.OK Then
                Console.WriteLine(SF1.FileName)
                ' Lowercasing makes the check case-insensitive, so a name ending in MK1.WAV is
                ' refused the same as mk1.wav.
                If LCase(A_string.Right(SF1.FileName, 7)) = "mk1.wav" Then
                    retint = MsgBox("mk1.wavはシステムで使用しています。" & vbCrLf &
                 "上書き保存はできません。", MsgBoxStyle.Exclamation, "制限")
                    Call Settei_Init()
                    Exit Sub
                ElseIf LCase(A_string.Right(SF1.FileName, 7)) = "mk2.wav" Then
                    retint = MsgBox("mk2.wavはシステムで使用しています。" & vbCrLf &
                 "上書き保存はできません。", MsgBoxStyle.Exclamation, "制限")
                    Call Settei_Init()
                    Exit Sub
                End If

                'ファイルのコピー
                FileCopy(PathSaveWaveFile, SF1.FileName)

                ' FileCopy raises an error if the copy fails, so this message is shown only after
                ' a successful copy.
                retint = MsgBox(SF1.FileName & "に保存しました。", MsgBoxStyle.Information, "処理結果")
                Call Settei_Init()
            Else
                ' Cancelling the dialog discards nothing; the take remains in mk2.wav for
                ' playback.
                Call Settei_Init()
            End If
        End If

    End Sub

    Private Sub voice_on_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Either flag triggers the teardown, so a form closed by the timer mid-recording still
        ' releases audio.
        If maru_c_main.VoiceDoFlg Or RokuonFL Then
            voicedo.VoiceWavClose()
        End If
        Me.Dispose()
    End Sub

    Private Sub TM1_Tick(sender As Object, e As EventArgs) Handles TM1.Tick

        ' Tick 1 sets the label, each later tick flips its colour, and the bar gains 5 per tick
        ' until it reaches 100 at tick 20. At 20, recording is blocked and a warning sounds; at 24
        ' the timer stops and the form closes.
        TmCnt += 1
        If TmCnt = 1 Then
            LB3.Text = "録音中"
            LB3.BackColor = Drawing.Color.MistyRose
        End If
        If TmCnt >= 2 Then
            If LB3.BackColor = Drawing.Color.MistyRose Then
                LB3.BackColor = Drawing.Color.WhiteSmoke
            Else
                LB3.BackColor = Drawing.Color.MistyRose
            End If
        End If

        If TmCnt = 20 Then

            PgBar1.Value = 100
            CmdA.Enabled = False
            LB2.Visible = True
            System.Media.SystemSounds.Exclamation.Play()

        End If
        If TmCnt <= 20 Then
            PgBar1.Value = TmCnt * 5
        End If
        If TmCnt >= 24 Then
            TM1.Enabled = False
            Me.Close()
        End If

        Application.DoEvents()

    End Sub

    Private Sub CmdC_Click(sender As Object, e As EventArgs) Handles CmdC.Click
        '音量設定画面呼出し
        Dim ShelldatPath As String = "\windows\system32\CONTROL.EXE mmsys.cpl,,1"
        Dim Errestr As String
        Dim Errestr1 As String
        Dim Errestr2 As String
        Dim retint As Long
        ' If Shell fails, for example because CONTROL.EXE is not at that path, control jumps to
        ' ERRPROC and a message is shown instead.
        On Error GoTo ERRPROC
        Shell(ShelldatPath, vbNormalFocus)
        Exit Sub
ERRPROC:
        Errestr = "ボリュームの設定ができません！"
        Errestr1 = "サウンドのオーディオデバイスで"
        Errestr2 = "調節してください。"
        retint = MsgBox(Errestr & vbCrLf & Errestr1 & vbCrLf & Errestr2,
            vbExclamation, "ボリューム設定")

    End Sub

    Private Sub CmdB_Click(sender As Object, e As EventArgs) Handles CmdB.Click

        Dim PathSaveWaveFile As String = My.Application.Info.DirectoryPath & "\mk2.wav"

        '再生
        Dim stmp As Short

        ' The main form's volume is scaled by 100 and converted to Short, so 0.8 becomes 80.
        stmp = CType((100 * maru_c_main.SndVol2), Short)
        voicedo.VoiceWavGo(PathSaveWaveFile, stmp, 0)

    End Sub

    Private Sub CmdStp_Click(sender As Object, e As EventArgs) Handles CmdStp.Click
        Dim retint As Short
        ' Stops and closes the recording without saving, so mk2.wav keeps whatever was last saved.
        RokuonFL = False

        voicedo.mciSendString("stop file", "", 0, 0)
        voicedo.mciSendString("close file", "", 0, 0)
        TM1.Enabled = False

        retint = MsgBox("キャンセルしました。", MsgBoxStyle.Information, "中断")
        Call Settei_Init()
    End Sub

    Private Sub Settei_Init()

        CmdStp.Visible = False
        CmdA.Text = "録音(&A)"
        ' A recording that ran past 10 seconds disabled 録音 and showed the time-over label.
        CmdA.Enabled = True
        LB2.Visible = False
        CmdB.Enabled = True
        CmdC.Enabled = True

        LB3.BackColor = Drawing.Color.WhiteSmoke
        LB3.Text = "待機中"
        PgBar1.Value = 0
        ' Resetting the count lets the next recording restart the progress bar and the time limit
        ' from zero.
        TmCnt = 0
    End Sub
End Class
