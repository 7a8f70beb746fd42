' Form that sends settings to the server. On load it reads the management record and the
' connection settings, refreshes system information, and shows the two stored update times.
' Clicking CmdU asks for confirmation, then runs the uploads one after another in a fixed order:
' system information, characters, manfu, talk, face marks, and the command initial values. Last it
' sends a download request. The status label names each stage, and the form closes when the
' sequence ends.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports System.Security.Permissions
Imports System.Xml.XPath
Public Class data_up
    Private Sub CmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdU.Click
        Call DataUpLoad()
        ' Close runs after DataUpLoad returns, so the form also closes when the user answers No.
        Me.Close()
    End Sub
    Private Sub DataUpLoad()
        Dim Res As Long

        Res = MsgBox("サーバーへ設定データをアップロードします。" & vbCrLf & _
        "よろしいですか？", _
        MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
        ' Any answer but Yes returns before anything is uploaded and before the button is
        ' disabled.
        If Res <> vbYes Then Exit Sub
        ' The DoEvents below would let a second click start a second upload inside this one.
        CmdU.Enabled = False

        LB1.Visible = True

        LB1.Text = "システム情報アップロード中"
        ' DoEvents lets the new label text repaint before the blocking call that follows.
        Application.DoEvents()
        Call connectmain.UpLoad_System()

        LB1.Text = "キャラアップロード中"
        Application.DoEvents()
        Call uploadprg.ChaUpload()

        LB1.Text = "漫符アップロード中"
        Application.DoEvents()
        Call uploadprg.ManUpload()

        LB1.Text = "トークアップロード中"
        Application.DoEvents()
        Call uploadprg.Talkupload()

        LB1.Text = "顔文字アップロード中"
        Application.DoEvents()
        Call uploadprg.KaoUpLoad()

        LB1.Text = "コマンド初期値送信中"
        Application.DoEvents()
        Call uploadprg.SgDataUpLoad()

        LB1.Text = "ダウンロード要求送信中"
        Application.DoEvents()
        ' The download request is sent only after every data upload above has returned.
        Call connectmain.UpLoadSet()

        LB1.Visible = False

        Res = MsgBox("アップロードしました。", _
        MsgBoxStyle.Information, "処理結果")

    End Sub

    Private Sub data_up_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The record, the extra data and the connection settings are all read before DnLoadSystem
        ' runs. TmDtHyo then formats UpDateDtTm and UpDateUpTm into LB4 and LB5.
        Call maru_c_main.KanriRead()                              '管理レコードを取得
        Call maru_c_main.HoniDataRead()
        Call maru_c_main.ConnectSet()                           '通信設定取得

        Call connectmain.DnLoadSystem()                         'システム情報を更新
        LB4.Text = maru_c_main.TmDtHyo(maru_c_main.UpDateDtTm)
        LB5.Text = maru_c_main.TmDtHyo(maru_c_main.UpDateUpTm)

    End Sub

    Private Sub data_up_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form is disposed as soon as it closes, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub LB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB1.Click

    End Sub
End Class
