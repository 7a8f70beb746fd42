''' <summary>
''' Recording dialog that captures mono, 16-bit, 44100 Hz audio through MCI under the alias "file".
''' A timer started on Load drives it: the first tick opens and starts recording, later ticks blink
''' the label and fill the bar, and past a limit the button is disabled and the form closes. CmdU
''' stops, saves to mk1.wav beside the executable, closes the alias and sets VEndFlg. With VEndFlg
''' set, FormClosed skips its own stop and close; any other close discards the recording.
''' </summary>
Public Class voice_lv
    '音声用パラメータ
    Private Property SampleRate As Integer = 44100
    Private Property BitperSample As Integer = 16
    Private Property Channels As Short = 1
    Private Property PathWaveFile As String = My.Application.Info.DirectoryPath + "\mk1.wav"

    ''' <summary>
    ''' True only after CmdU has stopped, saved and closed the alias.
    ''' </summary>
    Private VEndFlg As Boolean
    ''' <summary>
    ''' Per-instance tick count starting at zero and never reset, so each form runs the sequence
    ''' once.
    ''' </summary>
    Private TmCnt As Short

    Private Sub voice_lv_Load(sender As Object, e As EventArgs) Handles Me.Load
        PgBar1.Value = 0
        TM1.Enabled = True          'タイマースタート
        VEndFlg = False
    End Sub

    Private Sub CmdU_Click(sender As Object, e As EventArgs) Handles CmdU.Click
        Dim Cmnd As String
        Dim Ret_C As String
        Dim V2 As String = My.Application.Info.DirectoryPath + "\mk1.wav"

        '録音停止
        Cmnd = "stop file"
        Ret_C = ""
        voicedo.mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

        'ファイル保存
        Cmnd = "save file " + ControlChars.Quote + V2 + ControlChars.Quote
        Ret_C = ""
        voicedo.mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

        'close
        Cmnd = "close file"
        Ret_C = ""
        voicedo.mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

        '処理抜け対応
        VEndFlg = True
        ' NiniVoice is set only on this save path, not on timeout or a user close.
        NiniVoice = True
        Me.Close()

    End Sub

    Private Sub voice_lv_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim Cmnd As String
        Dim Ret_C As String

        '正常終了の場合、スキップ
        If VEndFlg Then GoTo LStx

        '録音停止とクローズ処理
        Cmnd = "stop file"
        Ret_C = ""
        voicedo.mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

        Cmnd = "close file"
        Ret_C = ""
        voicedo.mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

LStx:
        MyBase.Dispose()
    End Sub

    Private Sub TM1_Tick(sender As Object, e As EventArgs) Handles TM1.Tick
        TmCnt = CShort(TmCnt + 1)
        If TmCnt = 1 Then
            ' 録音開始
            Call RecStart()
            LB1.Text = "[録音中]"
            LB1.BackColor = Color.MistyRose
        End If
        ' 録音中の処理
        If TmCnt >= 2 Then
            If LB1.BackColor = Color.MistyRose Then
                ' 色替え
                LB1.BackColor = Color.WhiteSmoke
            Else
                LB1.BackColor = Color.MistyRose
            End If
        End If
        ' タイムオーバー
        If TmCnt = 20 Then
            ' タイムオーバー
            PgBar1.Value = 100
            CmdU.Enabled = False
            LB2.Visible = True
            System.Media.SystemSounds.Exclamation.Play()
        End If
        ' The bar shows TmCnt*5 percent, so tick 10 shows 50 and tick 20 shows 100, where it
        ' stays.
        If TmCnt <= 20 Then
            PgBar1.Value = TmCnt * 5
        End If
        ' Four ticks after the timeout warning the form closes; CmdU is already disabled, so
        ' FormClosed stops and closes without saving.
        If TmCnt >= 24 Then
            ' 終了
            TM1.Enabled = False
            Me.Close()
        End If

        Application.DoEvents()      'メッセージを処理する
    End Sub

    '録音開始
    Private Sub RecStart()
        Dim Cmnd As String
        Dim CmndSet As String
        Dim Ret_C As String
        '１秒間のバイト数を求める
        '１秒間のバイト数 = (量子化ビット数 * チャンネル数 * サンプリング周波数)÷8
        Dim BytesPerSec As Integer
        'アライメント（１サンプルのバイト数）を求める
        'アライメント（バイト数）= 量子化ビット数 * チャンネル数 ÷8
        Dim Alignment As Integer
        ' 16*1*44100/8 gives 88200 bytes per second, and 16*1/8 gives an alignment of 2 bytes.
        BytesPerSec = CType((BitperSample * Channels * SampleRate) / 8, Integer)
        'アライメント（１サンプルのバイト数）を求める
        'アライメント（バイト数）= 量子化ビット数 * チャンネル数 ÷8
        Alignment = CType((BitperSample * Channels) / 8, Integer)
        'waveaudio オーディオデバイス をオープン
        'file をaliasに指定して、以降の録音対象にする
        'チャンネル数を設定する
        'サンプリング周波数を設定する
        '録音時間の単位をミリ秒にする
        CmndSet = "set file time format milliseconds "
        CmndSet = CmndSet + "channels " + CStr(Channels) + " "
        CmndSet = CmndSet + "samplespersec " + CStr(SampleRate) + " "
        CmndSet = CmndSet + "bytespersec " + CStr(BytesPerSec) + " "
        CmndSet = CmndSet + "alignment " + CStr(Alignment) + " "
        CmndSet = CmndSet + "bitspersample " + CStr(BitperSample)

        ' The alias is opened first because the set and record commands both address it by the
        ' name "file".
        Cmnd = "open new type waveaudio alias file"
        Ret_C = ""
        Call mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

        Ret_C = ""
        Call mciSendString(CmndSet, Ret_C, CType(0, UInteger), 0)

        Ret_C = ""
        Cmnd = "record file"
        mciSendString(Cmnd, Ret_C, CType(0, UInteger), 0)

    End Sub

    Private Sub voice_lv_MaximumSizeChanged(sender As Object, e As EventArgs) Handles Me.MaximumSizeChanged

    End Sub
End Class
