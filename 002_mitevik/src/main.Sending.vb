' Sends the user's edits of a character scene to a SQL Server table, and the controlled side
' (操られ側) is expected to read them. Each edit updates the user's usersg row with the changed fields
' and a command code in cmdno. Button and drag handlers change the stored positions and the
' on-screen controls, then call CmdSousin. CmdSousin first asks SousinAdmit for the row's current
' cmdno and stops, with the form closing, when the controlled side has ended or restarted.
' XXchg/YYchg and their Back forms convert between stored coordinates and the scaled preview drawn
' by main_Paint.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region " 変数定義 "
    'キャラ
    '吹き出し人物
    '吹き出し

    '顔文字


    'キャラ情報履歴

    'キャラ情報表示

    '----------

#End Region
#Region " Form1基本 "

    ''' <summary>
    ''' Divides nm by BaseBairitu and rounds halves up through Int(0.5 + x): with BaseBairitu 2, nm
    ''' 101 gives Int(51.0) = 51 and nm 100 gives Int(50.5) = 50. A BaseBairitu of 0.1 or less
    ''' returns 0, which also avoids dividing by zero.
    ''' </summary>
    Private Function ZahyouCh(nm As Short) As Short   'キャラ座標の表示変換 本物座標への変換
        ZahyouCh = 0
        If BaseBairitu > 0.1 Then
            ZahyouCh = Int(0.5 + (nm / BaseBairitu))
        End If
    End Function

    ''' <summary>
    ''' Publishes one change, identified by c1, to the user's usersg row and returns True only when
    ''' the UPDATE ran. Each known code writes its changed fields plus cmdno = c1. Codes 32, 62,
    ''' 502, 800 and 895 write only cmdno, and 820 adds readtime. Callers set stmsg first, because
    ''' it is copied into LBST before and after the check. An unlisted code returns False without
    ''' touching the database.
    ''' </summary>
    Private Function CmdSousin(c1 As Integer) As Boolean
        CmdSousin = False
        LBST.Text = stmsg

        '送信できるか処理
        Dim Started As Boolean = StartFlg
        ' Started is captured before the call because SousinAdmit returns the plain 999 or 777
        ' even after closing the form, so only the drop of StartFlg reveals those cases.
        Dim ii As Short = SousinAdmit("送信できるかどうかチェック")
        LBST.Text = stmsg
        ' SousinAdmit has closed the form when the check failed (-999), or when the display has ended
        ' or restarted since the last send (StartFlg cleared): nothing more is sent.
        If ii = -999 Or (Started And Not StartFlg) Then Exit Function

        Dim sq1 As String = ""
        ' Numeric fields go into the SQL text as literals taken from the current form fields. Only
        ' the user id, talk text and the two font names are passed as parameters.
        Select Case c1
            Case 10  'キャラ位置移動時
                ' Code 10 writes all four anchor points, so after ObjIdoAll the talk, man and kao
                ' positions are sent even when ItemLock left them unchanged.
                Dim sq2 As String = "UPDATE usersg SET chaxx=" & ChaXX & ",chayy=" & ChaYY & ",talkxx=" & TalkXX & ",talkyy=" & TalkYY
                Dim sq3 As String = ",kaoxx=" & KaoXX & ",kaoyy=" & KaoYY & ",manxx=" & ManXX & ",manyy=" & ManYY
                Dim sq4 As String = ",cmdno=10 WHERE userid = @uid"
                sq1 = sq2 & sq3 & sq4
            Case 20     'キャラ大きさ変更時
                sq1 = "UPDATE usersg SET chaxx=" & ChaXX & ",chayy=" & ChaYY & ",chaww=" & ChaWW & ",chahh=" & ChaHH & ",chazoom=" & ChaZoom & ",cmdno=20 WHERE userid = @uid"
            Case 30     'キャラ画像と表情変え時
                sq1 = "UPDATE usersg SET chano=" & ChaNo & ",chahyo1=" & ChaHyo1 & ",cmdno=30 WHERE userid = @uid"
            Case 32     'キャラ画像再読込み 
                sq1 = "UPDATE usersg SET cmdno=32 WHERE userid = @uid"
            Case 40     '人物位置移動時 
                sq1 = "UPDATE usersg SET manxx=" & ManXX & ",manyy=" & ManYY & ",cmdno=40 WHERE userid = @uid"
            Case 50     '人物大きさ変更時
                sq1 = "UPDATE usersg SET manzoom=" & ManZoom & ",cmdno=50 WHERE userid = @uid"
            Case 60     '人物の表示キャラ変え変更時
                sq1 = "UPDATE usersg SET manno=" & ManNo & ",cmdno=60 WHERE userid = @uid"
            Case 62     '人物再設定 16～24
                sq1 = "UPDATE usersg SET cmdno=62 WHERE userid = @uid"
            Case 70     '人物のみ切り替え 16～24
                sq1 = "UPDATE usersg SET mantm=" & ManTM & ",manhyo1=" & ManHyo1 & ",cmdno=70 WHERE userid = @uid"
            Case 72     '人物の表情のみ切り替え 3
                sq1 = "UPDATE usersg SET manhyo1=" & ManHyo1 & ",cmdno=72 WHERE userid = @uid"
            Case 80     'トーク位置変更時
                sq1 = "UPDATE usersg SET talkxx=" & TalkXX & ",talkyy=" & TalkYY & ",cmdno=80 WHERE userid = @uid"
            Case 90     'トークタイプ変更
                Dim sq2 As String = "UPDATE usersg SET talkfontname=@tfn,talkfontsize=" & TalkFontSize
                Dim sq3 As String = ",talkfontcol=" & TalkFontCol & ",talkfontbold=" & TalkFontBold & ",talkfontitalic=" & TalkFontItalic
                Dim sq4 As String = ",cmdno=90 WHERE userid = @uid"
                sq1 = sq2 & sq3 & sq4
            Case 92     'トーク文字強度変更時
                sq1 = "UPDATE usersg SET talkhyo2=" & TalkHyo2 & ",cmdno=92 WHERE userid = @uid"
            Case 100     'トーク画像設定時
                ' Codes 100 and 110 also carry the three volume and speed settings, so those
                ' arrive with the talk image change. Code 110 sends talktm where 100 sends talkno.
                Dim sq2 As String = "UPDATE usersg SET talkno=" & TalkNo & ",talkhyo1=" & TalkHyo1 & ",talkhyo2=" & TalkHyo2
                sq2 &= ",talksyu=" & TalkSyu & ",cmdno=100"
                Dim sq3 As String = ",sndvol=" & SndVol & ",pcsndvol=" & PcSndVol & ",pcsndspeed=" & PcSndSpeed
                Dim sq4 As String = " WHERE userid = @uid"
                sq1 = sq2 & sq3 & sq4
            Case 110     'トーク画像非表示 今の設定で
                Dim sq2 As String = "UPDATE usersg SET talktm=" & TalkTM & ",talkhyo1=" & TalkHyo1 & ",talkhyo2=" & TalkHyo2
                sq2 &= ",talksyu=" & TalkSyu & ",cmdno=110"
                Dim sq3 As String = ",sndvol=" & SndVol & ",pcsndvol=" & PcSndVol & ",pcsndspeed=" & PcSndSpeed
                Dim sq4 As String = " WHERE userid = @uid"
                sq1 = sq2 & sq3 & sq4
            Case 120  'トーク文字変更時
                sq1 = "UPDATE usersg SET talktxt=@txt,sndvol=" & SndVol & ",cmdno=120　WHERE userid = @uid"
            Case 122  'PCトーク文字変更時
                sq1 = "UPDATE usersg SET talktxt=@txt,pcsndvol=" & PcSndVol & ",pcsndspeed=" & PcSndSpeed & ",cmdno=122　WHERE userid = @uid"
            Case 124 'トーク音声変更時 32
                sq1 = "UPDATE usersg SET sndvol=" & SndVol & ",cmdno=124 WHERE userid = @uid"
            Case 130 '顔文字位置変更時
                sq1 = "UPDATE usersg SET kaoxx=" & KaoXX & ",kaoyy=" & KaoYY & ",cmdno=130 WHERE userid = @uid"
            Case 140     '顔文字タイプ変更
                Dim sq2 As String = "UPDATE usersg SET kaofontname=@kfn,kaofontsize=" & KaoFontSize
                Dim sq3 As String = ",kaofontcol=" & KaoFontCol & ",kaofontbold=" & KaoFontBold & ",kaofontitalic=" & KaoFontItalic
                Dim sq4 As String = ",cmdno=140 WHERE userid = @uid"
                sq1 = sq2 & sq3 & sq4
            Case 142     '顔文字強度変更時
                sq1 = "UPDATE usersg SET kaohyo1=" & KaoHyo1 & ",cmdno=142 WHERE userid = @uid"
            Case 150     '顔文字画像設定時
                sq1 = "UPDATE usersg SET kaono=" & KaoNo & ",cmdno=150 WHERE userid = @uid"
            Case 160     '顔文字画像非表示 今の設定で
                sq1 = "UPDATE usersg SET kaotm=" & KaoTM & ",kaohyo1=" & KaoHyo1 & ",cmdno=160 WHERE userid = @uid"
            Case 502      '操られ側情報
                sq1 = "UPDATE usersg SET cmdno=502 WHERE userid = @uid"
            Case 800     'マウス座標取込み時
                sq1 = "UPDATE usersg SET cmdno=800 WHERE userid = @uid"
            Case 820      'PCトーク取込み時
                sq1 = "UPDATE usersg SET cmdno=820,readtime=" & ReadTime & " WHERE userid = @uid"
            Case 880     '全てマスターに合わせる送信
                ' Forces chano to 1 and both zooms to 100 whatever the current fields hold, while
                ' both font sets come from the current fields.
                Dim sq1a As String = "UPDATE usersg SET chano=1,chazoom=100,manzoom=100"
                Dim sq2 As String = ",talkfontname=@tfn,talkfontsize=" & TalkFontSize
                Dim sq3 As String = ",talkfontcol=" & TalkFontCol & ",talkfontbold=" & TalkFontBold & ",talkfontitalic=" & TalkFontItalic
                Dim sq4 As String = ",kaofontname=@kfn,kaofontsize=" & KaoFontSize
                Dim sq5 As String = ",kaofontcol=" & KaoFontCol & ",kaofontbold=" & KaoFontBold & ",kaofontitalic=" & KaoFontItalic
                Dim sq6 As String = ",cmdno=880 WHERE userid = @uid"
                sq1 = sq1a & sq2 & sq3 & sq4 & sq5 & sq6
            Case 895     '終了       999 が入る時起動も起動時終了もOK
                sq1 = "UPDATE usersg SET cmdno=895 WHERE userid = @uid"
            Case Else
                Exit Function
        End Select
        ' All four parameters are added for every statement, even when the text names fewer of
        ' them. Nothing values become empty strings, so AddWithValue always receives a string.
        Using cn As SqlConnection = New SqlConnection(ConnectMojiB)
            Dim cm As SqlCommand = New SqlCommand(sq1, cn)
            cm.Parameters.AddWithValue("@uid", If(UserCode, ""))
            cm.Parameters.AddWithValue("@txt", If(TalkT, ""))
            cm.Parameters.AddWithValue("@tfn", If(TalkFontName, ""))
            cm.Parameters.AddWithValue("@kfn", If(KaoFontName, ""))
            cn.Open()
            cm.ExecuteNonQuery()
        End Using

        CmdSousin = True
        ' StartFlg turns True after the first successful send, which arms the 999 and 777 checks
        ' in SousinAdmit for later sends. TM1 is then enabled and LB10 is shown red as busy.
        StartFlg = True

        TM1.Enabled = True
        LB10.BackColor = Color.Tomato
        LB10.Text = "通信 BUSY"
    End Function
    ''' <summary>
    ''' Reads the whole mk1.wav file from the application directory and stores its bytes, with d2 as
    ''' the text, in the user's usergam row whose gnumber is 501, setting guse to 1. Unlike
    ''' CmdSousin, it skips the SousinAdmit check and writes no cmdno. It returns True once the
    ''' UPDATE has run.
    ''' </summary>
    Private Function CmdSousinVoice(c1 As Integer, d2 As String) As Boolean
        CmdSousinVoice = False
        LBST.Text = stmsg
        Dim sy1 As String = ""


        Dim fileStream As FileStream = New FileStream(My.Application.Info.DirectoryPath & "\mk1.wav", FileMode.Open, FileAccess.Read)
        ' Length - 1 is the upper bound, so the array holds exactly Length bytes. A missing file
        ' throws from the FileStream constructor, and nothing here catches it.
        Dim binaryData As Byte() = New Byte(fileStream.Length - 1) {}
        fileStream.Read(binaryData, 0, binaryData.Length)
        fileStream.Close()


        sy1 = "UPDATE usergam SET gdata= @pic,guse=1,gtext=@txt WHERE userid = @uid AND gnumber=501"

        Using cn As SqlConnection = New SqlConnection(ConnectMojiB)
            Dim cm As SqlCommand = New SqlCommand(sy1, cn)

            ' The parameter is typed as binary and sized to the byte count rather than inferred,
            ' so gdata receives the full array.
            cm.Parameters.Add("@pic", SqlDbType.Binary, binaryData.Length).Value = binaryData
            cm.Parameters.AddWithValue("@txt", If(d2, ""))
            cm.Parameters.AddWithValue("@uid", If(UserCode, ""))
            cn.Open()
            cm.ExecuteNonQuery()
        End Using

        CmdSousinVoice = True
    End Function
    ''' <summary>
    ''' Reads cmdno from the user's usersg row and returns it, or returns -999 when no row exists or
    ''' any error occurs. With StartFlg set, cmdno 999 reports that the controlled side ended and
    ''' 777 that it started afterwards. Both clear StartFlg and close the form, and 777 also sets
    ''' ReloadFlg. On error, the handler stops TM1, reports the lost connection and closes the form.
    ''' </summary>
    Private Function SousinAdmit(D1 As String) As Short
        Dim ret As Short = -999
        Dim ii As Short
        Dim cmdno As Short

        Dim cn As New SqlConnection()
        ' On Error is set before the query, so a failure anywhere below, including in Fill, jumps
        ' to ER999.
        On Error GoTo ER999
        Dim sq1 As String = "SELECT sgnumber,cmdno FROM usersg WHERE userid=@uid"

        cn.ConnectionString = ConnectMojiB

        Dim cm As New SqlCommand(sq1, cn)
        cm.Parameters.AddWithValue("@uid", If(UserCode, ""))
        Dim da As New SqlDataAdapter(cm)
        Dim ds As New DataSet()
        ' Fill opens the closed connection itself and closes it again when done.
        da.Fill(ds)

        Dim cH As Integer = ds.Tables(0).Rows.Count()
        ' With no row, cmdno keeps its default 0, so neither check below fires and -999 is
        ' returned after the message.
        If cH < 1 Then
            ii = MsgBox(">>>　通信ERR　>>>　CMD取得", vbInformation, "NetWork Err")
        Else
            ' Only the first row is read, and its value is converted to Short.
            cmdno = ds.Tables(0).Rows(0)("cmdno")
            ret = cmdno
        End If
        cn.Close()
        cn.Dispose()
        ' Both checks need StartFlg, so a 999 or 777 seen before the first successful send is
        ' returned without closing the form.
        If cmdno = 999 And StartFlg = True Then
            StartFlg = False
            ii = MsgBox("操られ側が終了しました。" & vbNewLine &
            "処理を終了します。", vbInformation, "確認")
            Me.Close()
        End If
        If cmdno = 777 And StartFlg = True Then
            StartFlg = False
            ii = MsgBox("操られ側が後から起動しました。" & vbNewLine &
            "再ロードします。", vbInformation, "確認")
            ' ReloadFlg is set before Close, so it is already True while the form closes.
            ReloadFlg = True
            Me.Close()
        End If
        SousinAdmit = ret
        Exit Function
ER999:

        ' ret is still -999 at this point. Close on a connection that never opened does nothing.
        cn.Close()
        cn.Dispose()
        TM1.Enabled = False
        ii = MsgBox("通信が途切れました。", vbExclamation + vbOKOnly, "NetWork Err")
        Me.Close()
        SousinAdmit = ret
    End Function
#End Region
#Region " メイン　イベント "
    ''' <summary>
    ''' The right button nudges up-left by 1 unit and the left button by 15. Each sets stmsg for the
    ''' status label and sends code 10, and other buttons do nothing.
    ''' </summary>
    Private Sub CmdUL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmdUL.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(-1, -1)
            stmsg = "↖ 1 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(-15, -15)
            stmsg = "↖ 15 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as CmdUL, moving down-left (-x, +y).
    ''' </summary>
    Private Sub CmdDL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmdDL.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(-1, 1)
            stmsg = "↙ 1 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(-15, 15)
            stmsg = "↙ 15 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as CmdUL, moving up-right (+x, -y).
    ''' </summary>
    Private Sub CmdUR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmdUR.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(1, -1)
            stmsg = "↗ 1 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(15, -15)
            stmsg = "↗ 15 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as CmdUL, moving down-right (+x, +y).
    ''' </summary>
    Private Sub CmdDR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmdDR.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ObjIdoAll(1, 1)
            stmsg = "↘ 1 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ObjIdoAll(15, 15)
            stmsg = "↘ 15 DOT " & ChaXX & "." & ChaYY
            Dim bl As Boolean = CmdSousin(10)
        End If

    End Sub
    ''' <summary>
    ''' Adds the offset to the character's stored position and moves PCX1 through XXchg/YYchg. When
    ''' ItemLock is False, only the character moves and the form is not refreshed. Otherwise, the
    ''' talk, man and kao positions shift by the same amount, their controls follow, and
    ''' RChaXX/RChaYY receive the character's display position. Example: ChaXX 100 with X1 -15 gives
    ''' 85, and with BaseBairitu 2 and MainWidth 1280, PCX1.Left = 15 + 10 + Round(42.5) = 68.
    ''' </summary>
    Private Sub ObjIdoAll(X1 As Short, Y1 As Short)

        ChaXX = ChaXX + X1
        ChaYY = ChaYY + Y1
        PCX1.Left = XXchg(ChaXX)
        PCX1.Top = YYchg(ChaYY)
        If ItemLock = False Then
            Exit Sub
        End If
        TalkXX = TalkXX + X1
        TalkYY = TalkYY + Y1
        ManXX = ManXX + X1
        ManYY = ManYY + Y1
        KaoXX = KaoXX + X1
        KaoYY = KaoYY + Y1

        RChaXX = XXchg(ChaXX)
        RChaYY = YYchg(ChaYY)

        LBH1.Left = XXchg(TalkXX)
        LBH1.Top = YYchg(TalkYY)

        LBH2.Left = XXchg(KaoXX)
        LBH2.Top = YYchg(KaoYY)

        PCX2.Left = XXchg(ManXX)
        PCX2.Top = YYchg(ManYY)

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the main area scaled by BaseBairitu as a blue frame centred in a 660-wide span that
    ''' starts at x 15, with its top at y 10. It then stores the frame corners in RChaLXX through
    ''' RChaDYY. Example: MainWidth 1280, MainHeight 720 and BaseBairitu 2 give a 640x360 frame with
    ''' HLL1 = 10, so the corners are (25,10) and (665,370).
    ''' </summary>
    Private Sub main_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim HH1 As Short
        Dim WW1 As Short
        Dim XX1 As Short
        Dim YY1 As Short
        Dim WW2 As Short
        Dim HH2 As Short

        ' Halves round away from zero here, matching XXchg and YYchg, so the frame and the moved
        ' controls share one scale and offset.
        WW1 = Math.Round(MainWidth / BaseBairitu, 0, MidpointRounding.AwayFromZero)   'Main幅
        HH1 = Math.Round(MainHeight / BaseBairitu, 0, MidpointRounding.AwayFromZero)  'Main高

        XX1 = Math.Round(ChaXX / BaseBairitu, 0, MidpointRounding.AwayFromZero)   'キャラX座標
        YY1 = Math.Round(ChaYY / BaseBairitu, 0, MidpointRounding.AwayFromZero)   'キャラY座標
        WW2 = Math.Round(ChaWW / BaseBairitu, 0, MidpointRounding.AwayFromZero)   'キャラ幅
        HH2 = Math.Round(ChaHH / BaseBairitu, 0, MidpointRounding.AwayFromZero)   'キャラ高

        DrPen = New Pen(Color.Blue, 1)

        'キャラ枠
        Dim HLL1 As Short = (660 - WW1) / 2
        e.Graphics.DrawRectangle(DrPen, 15 + HLL1, 10, WW1, HH1)
        DrPen.Dispose()

        ' The background is drawn after the outline, so an image covers the blue line. It needs
        ' both HaiKeiHyoFlg on and a non-Nothing HaikeiNow.
        If HaiKeiHyoFlg Then
            If HaikeiNow Is Nothing Then
            Else
                e.Graphics.DrawImage(HaikeiNow, 15 + HLL1, 10, WW1, HH1)
            End If
        End If

        '-----------------

        Dim PCHH As Short   'PCX1画像の高さ
        Dim PCWW As Short   'PCX1画像の幅
        Dim W4 As Short
        Dim H4 As Short
        Dim W5 As Short
        Dim H5 As Short

        ' PCX1.Image is read without a check, so it must be set before the form paints.
        With PCX1.Image
            PCWW = .Width
            PCHH = .Height
        End With
        'PCWW,PCHHを
        '↓
        'WW2,HH2に表示する
        '表示倍率を変換する
        If PCWW > PCHH Then
            'yの幅が狭い
            H4 = WW2 * (PCHH / PCWW)
            H5 = (HH2 - H4) / 2
        Else
            W4 = HH2 * (PCWW / PCHH)
            W5 = (WW2 - W4) / 2
        End If

        '-----------------

        RChaLXX = 15 + HLL1                '実寸座標X(左上)
        RChaRXX = 15 + HLL1 + WW1    '実寸座標X(右下)
        RChaTYY = 10                   '実寸座標Y(左上)
        RChaDYY = 10 + HH1             '実寸座標Y(右下)

    End Sub

    ''' <summary>
    ''' Shows the six Svinfo strings, one per line, in an information box.
    ''' </summary>
    Private Sub BT01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT01.Click
        Dim ii As Long
        ii = MsgBox(Svinfo1 & vbCrLf & Svinfo2 & vbCrLf & Svinfo3 & vbCrLf & Svinfo4 & vbCrLf & Svinfo5 & vbCrLf & Svinfo6,
        vbInformation + vbOKOnly, "操られ側情報")
    End Sub
    ''' <summary>
    ''' Converts a stored X to a form X: it divides by BaseBairitu and rounds halves away from zero,
    ''' then adds 15 and half of 660 minus the scaled main width. Example: MainWidth 1280,
    ''' BaseBairitu 2 and N 100 give WW5 = 10 and a result of 15 + 10 + 50 = 75. WW5 is stored in a
    ''' Short, so an odd leftover such as 19 / 2 = 9.5 rounds to the even 10.
    ''' </summary>
    Private Function XXchg(N As Short) As Short
        '本座標から表示座標への変換
        Dim WW5 As Short = (660 - Math.Round(MainWidth / BaseBairitu, 0, MidpointRounding.AwayFromZero)) / 2
        XXchg = 15 + WW5 + Math.Round(N / BaseBairitu, 0, MidpointRounding.AwayFromZero)
    End Function
    ''' <summary>
    ''' Vertical counterpart with only the fixed offset of 10: N 100 at BaseBairitu 2 gives 60.
    ''' </summary>
    Private Function YYchg(N As Short) As Short
        '本座標から表示座標への変換
        YYchg = 10 + Math.Round(N / BaseBairitu, 0, MidpointRounding.AwayFromZero)
    End Function
    ''' <summary>
    ''' Inverts XXchg by multiplying; 75 at the same settings gives 2 * (75 - 15 - 10) = 100. A
    ''' value that rounded on the way out may not come back unchanged: a stored 101 displays at 76
    ''' (50.5 rounds to 51) and returns as 102.
    ''' </summary>
    Private Function XXchgBack(N As Short) As Short
        '表示座標から本座標への変換
        Dim WW5 As Short = (660 - Math.Round(MainWidth / BaseBairitu, 0, MidpointRounding.AwayFromZero)) / 2
        XXchgBack = BaseBairitu * (N - 15 - WW5)
    End Function
    ''' <summary>
    ''' Subtracts the offset of 10 and scales up. With a fractional BaseBairitu, the Double product
    ''' is rounded to even when stored in the Short.
    ''' </summary>
    Private Function YYchgBack(N As Short) As Short
        '表示座標から本座標への変換
        YYchgBack = BaseBairitu * (N - 10)
    End Function
#End Region
#Region " マウスイベントサンプル "
#Region "<<吹き出し>>"
    'LBH1　マウスダウンイベント
    Private Sub LBH1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBH1.MouseDown
        ' TkMsPt1 keeps the point inside the label where the left button went down. MouseMove uses
        ' it to keep that point under the cursor.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TkMsPt1 = e.Location
            LBH1.BorderStyle = BorderStyle.FixedSingle
            Me.Cursor = Cursors.Hand
        End If
    End Sub

    'LBH1　マウス移動イベント
    Private Sub LBH1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBH1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e is relative to the label, so the label shifts by the cursor's distance from the
            ' grab point: grabbed at x 5 with Left 75, a move to x 12 puts Left at 82.
            Dim P As New Point(e.X - TkMsPt1.X + sender.location.x, e.Y - TkMsPt1.Y + sender.location.y)
            sender.location = P
        End If
    End Sub

    'LBH1　マウスアップイベント
    Private Sub LBH1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBH1.MouseUp
        LBH1.BorderStyle = BorderStyle.FixedSingle
        Me.Cursor = Cursors.Default
        ' The dropped label position is converted back to stored coordinates and sent as code 80.
        ' This runs when any button is released, not only after a left drag.
        TalkXX = XXchgBack(LBH1.Left)
        TalkYY = YYchgBack(LBH1.Top)

        stmsg = "トーク(移動) " & TalkXX & "." & TalkYY
        LBM1.Text = "x:" & ChaXX & ".y:" & ChaYY & "   x:" & TalkXX & ".Y:" & TalkYY
        Dim bl As Boolean = CmdSousin(80)
    End Sub

#End Region
#Region "<<顔文字>>"
    '顔文字 マウス移動
    Private Sub LBH2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBH2.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same grab-offset drag as LBH1, using KaoMsPt1 recorded in LBH2_MouseDown.
            Dim P As New Point(e.X - KaoMsPt1.X + sender.location.x, e.Y - KaoMsPt1.Y + sender.location.y)
            sender.location = P
        End If
    End Sub
    '顔文字 マウスダウン
    Private Sub LBH2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBH2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            KaoMsPt1 = e.Location
            Me.Cursor = Cursors.Hand
            ' Fixed3D marks the label while it is being dragged, and MouseUp restores FixedSingle.
            LBH2.BorderStyle = BorderStyle.Fixed3D

        End If
    End Sub
    '顔文字 マウスアップ
    Private Sub LBH2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBH2.MouseUp
        Me.Cursor = Cursors.Default
        LBH2.BorderStyle = BorderStyle.FixedSingle
        ' Converts the release position with XXchgBack/YYchgBack and sends code 130, for any
        ' button.
        KaoXX = XXchgBack(LBH2.Left)
        KaoYY = YYchgBack(LBH2.Top)
        stmsg = "顔文字(移動) " & KaoXX & "." & KaoYY
        LBM1.Text = "x:" & ChaXX & ".y:" & ChaYY & "   x:" & KaoXX & ".Y:" & KaoYY
        Dim bl As Boolean = CmdSousin(130)
    End Sub

#End Region

#End Region
End Class
