''' <summary>
''' Serves as the start menu form. On load it reads the screen size and settings, then checks
''' network availability, and disables the start and data items if there is no network. Once the
''' form is shown, it checks the registered user code with UserIdCheck and stores the result in the
''' shared RLuser flag, which the start and data download handlers require before opening their
''' dialogs. Starting compares HoniCnt with DnLoadCnt and downloads newer data first when needed,
''' then hides the menu while the main form runs modally. Other items open settings dialogs, a
''' version updater or the help PDF.
''' </summary>
Public Class smenu

    Private Sub StartItem_Click(sender As Object, e As EventArgs) Handles StartItem.Click
        'マルチ制御
        Dim rtn As Long
        Dim tstr1 As String
        Dim tstr2 As String
        Dim tstr3 As String
        ' The code "startuser" counts as unregistered, so the user is told to register the same ID
        ' as the operator-side system before going on.
        If UserCode = "startuser" Then
            rtn = MsgBox("操り側システムと同じIDを登録してから操作を開始してください。", vbInformation, "制限")
            Exit Sub
        End If
        If Not RLuser Then
            rtn = MsgBox("サーバー接続ができません。。" & vbCrLf & "通信又はＩＤをご確認ください。", vbInformation, "制限")
            Exit Sub
        End If
        If RLuser = False Then
            Dim sndbl As Boolean
            sndbl = MsgBox("システムの御利用はできません。" & vbCrLf & "IDの取得が必要です。", vbInformation, "制限")
            Exit Sub
        End If

        Call ReadSvData1()
        ' A download runs only when HoniCnt exceeds DnLoadCnt; for example, 5 against 3 downloads
        ' first, while equal counts go straight to the main form.
        If HoniCnt > DnLoadCnt Then
            tstr1 = "最新のアップロードデータがあります。"
            tstr2 = "タウンロードしてからの起動になります。"
            tstr3 = "よろしいですか?"
            ' The message shows only an OK button, so the download proceeds once it is dismissed.
            rtn = MsgBox(tstr1 & vbCrLf & tstr2 & vbCrLf & tstr3, vbInformation, "最新データダウンロード")
            Call DownLoadData()
            ' Recording the count keeps the next Start from downloading again until HoniCnt grows.
            DnLoadCnt = HoniCnt
            Call KanriSet()
            rtn = MsgBox("データを最新にしました。", vbInformation, "ダウンロード終了")
        End If
        Dim dlg As Form = New main
        ' The menu stays hidden while main runs modally and reappears once it closes.
        Me.Visible = False
        dlg.ShowDialog()
        Me.Visible = True
    End Sub

    Private Sub smenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rtn As Long
        ' Indexes 0 and 1 ask the Windows API for the primary screen's width and height in pixels.
        ScreenWidth = GetSystemMetrics(0)
        ScreenHeight = GetSystemMetrics(1)
        ' RLuser is set only in the Shown handler, so Start and data download are refused until
        ' that server check succeeds.
        RLuser = False
        Call KanriRead()
        Call ConnectSet()
        StatusLabel.Visible = True
        Application.DoEvents()
        If My.Computer.Network.IsAvailable = True Then
            Netuse = True
        Else
            rtn = MsgBox("ネットワークに接続していません。", vbExclamation, "使用環境の問題")
            Netuse = False
            StartItem.Enabled = False
            DataItem.Enabled = False
        End If
        DownLoadFlg = False
    End Sub

    Private Sub IdRegisterItem_Click(sender As Object, e As EventArgs) Handles IdRegisterItem.Click
        '環境設定登録
        Dim dlg As Form
        dlg = New set_id
        dlg.ShowDialog()
    End Sub

    Private Sub ResetItem_Click(sender As Object, e As EventArgs) Handles ResetItem.Click
        '環境設定初期化
        Dim dlg As Form
        dlg = New init_set
        dlg.ShowDialog()
    End Sub

    Private Sub OperationItem_Click(sender As Object, e As EventArgs) Handles OperationItem.Click
        '環境設定動作
        Dim dlg As Form
        dlg = New dousa_set
        dlg.ShowDialog()
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub VersionUpButton_Click(sender As Object, e As EventArgs) Handles VersionUpButton.Click
        Dim rtn As Boolean
        ' Val reads the label's last four characters, so a label ending in "1.05" gives 105.
        NowVersion = 100 * Val(A_string.Right(VersionLabel.Text, 4))
        rtn = VersionCheck()
        If rtn Then
            Dim exeName As String
            ' The updater is expected in the application folder and is launched only when
            ' VersionCheck returns True.
            exeName = My.Application.Info.DirectoryPath & "\marusvup.exe"
            System.Diagnostics.Process.Start(exeName)
        End If
    End Sub

    Private Sub smenu_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' With no network the server check is skipped, and RLuser keeps the False value set during
        ' load.
        If Netuse = False Then Exit Sub
        Application.DoEvents()
        ' FirstLoad limits this KanriSet call to the first showing of the form.
        If FirstLoad Then
            FirstLoad = False
            Call KanriSet()
        End If
        If UserCode = "startuser" Then
            Dim rtn As Short
            rtn = MsgBox("操り側システムと同じIDを登録してから操作を開始してください。", vbInformation, "開始処理")
            StatusLabel.Visible = False
        Else
            RLuser = UserIdCheck(UserCode, 0)
            StatusLabel.Visible = False
            If RLuser = False Then
                StatusLabel.Text = "サーバー未接続"
                StatusLabel.Visible = True
            End If
            Application.DoEvents()
        End If
    End Sub

    Private Sub DataItem_Click(sender As Object, e As EventArgs) Handles DataItem.Click
        '操り側データダウンロード
        Dim rtn As Long
        If UserCode = "startuser" Then
            rtn = MsgBox("操り側システムと同じIDを登録してから操作を開始してください。", vbInformation, "制限")
            Exit Sub
        End If
        If RLuser = False Then
            rtn = MsgBox("システムの御利用はできません。" & vbCrLf & "IDのご購入が必要です。", vbInformation, "制限")
            Exit Sub
        End If

        Dim dlg As Form
        dlg = New data_dl
        dlg.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub ExitItem_Click(sender As Object, e As EventArgs) Handles ExitItem.Click
        Me.Close()
    End Sub

    Private Sub HelpItem_Click(sender As Object, e As EventArgs) Handles HelpItem.Click

        Dim Hname As String = My.Application.Info.DirectoryPath & "\honisdoc.pdf"
        ' ヘルプマニュアルファイル
        On Error GoTo MNERR
        ' The empty quoted argument fills start's window title slot so the quoted path is opened
        ' as a file. Any error jumps to MNERR, which reports the missing help file and resumes at
        ' MNXIT.
        Call Shell(Environ("ComSpec") & " /c start """" """ & Hname & """", vbMinimizedFocus)
MNXIT:

        Exit Sub

MNERR:
        MsgBox("ヘルプファイルが見つかりません！")
        Resume MNXIT
    End Sub
End Class
