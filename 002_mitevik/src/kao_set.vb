' Lets the user edit 32 text values kept in maru_c_main.KaoTxt, using text boxes TXT01 to TXT32
' gathered into arrays at load. On load it reads the management data and the stored data, then
' fills each box. The Enter and Leave handlers keep exactly one box highlighted and record its
' number in S_IK. Enter or Down moves focus to the next box, and Up moves it to the previous one.
' CmdU copies every box back to KaoTxt and saves after the user confirms.
Option Strict On
Public Class kao_set
    Private S_IK As Integer
    ''' <summary>
    ''' Only slots 1 to 32 are used, so box number i matches array index i.
    ''' </summary>
    Private TxtS(32) As String
    Private Txtx(32) As TextBox
    Dim PreTxt As Object

    Private Sub kao_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'コントロール名からコントロールへの対応定義
        Dim i As Integer
        For i = 1 To 32
            ' Pads to two digits: i = 7 gives "TXT07" and i = 12 gives "TXT12". A name missing
            ' from Me.Controls leaves Nothing in Txtx, and AddHandler below then throws.
            TxtS(i) = "TXT" & Strings.Right("0" & i, 2)
        Next i

        Dim i2 As Integer
        For i2 = 1 To 32
            Txtx(i2) = CType(Me.Controls(TxtS(i2)), TextBox)
        Next i2

        Dim i3 As Integer
        For i3 = 1 To 32
            AddHandler Txtx(i3).Enter, AddressOf Txtx_Enter
            ' Leave, as Validating comes only after the next box's Enter and would take its highlight.
            AddHandler Txtx(i3).Leave, AddressOf Txtx_Leave
            AddHandler Txtx(i3).KeyDown, AddressOf Txtx_KeyDown
        Next i3

        S_IK = 1
        Txtx(1).BackColor = System.Drawing.Color.Azure

        '管理データの読込
        Call maru_c_main.KanriRead()

        'データの読込
        Call maru_c_main.HoniDataRead()

        '現在のデータを表示
        Call DataHyo()

    End Sub

    'データ表示
    Private Sub DataHyo()
        Dim i As Integer
        For i = 1 To 32
            ' KaoTxt is zero-based, so box 1 shows KaoTxt(0) and box 32 shows KaoTxt(31).
            Txtx(i).Text = maru_c_main.KaoTxt(i - 1)
        Next i

    End Sub

    Private Sub Txtx_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TextY As Integer
        Dim i As Short

        'コントロール配列中のインデックスを取得
        TextY = maru_c_main.CtrlArr.GetIndex(sender, Txtx)

        Txtx(TextY).SelectionStart = 0
        Txtx(TextY).SelectAll()
        PreTxt = Txtx(TextY).Text

        '背景色の消去
        For i = 1 To 32
            ' Every box is reset before the focused one is marked, so only one stays Azure.
            Txtx(i).BackColor = System.Drawing.Color.White
        Next i
        Txtx(TextY).BackColor = System.Drawing.Color.Azure

        S_IK = TextY

    End Sub

    Private Sub Txtx_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim TextY As Integer

        'コントロール配列中のインデックスを取得
        TextY = maru_c_main.CtrlArr.GetIndex(sender, Txtx)

        'Enterキーが押されたときは、改行を入力する代わりに制御をとる
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            e.Handled = True '自分でキーを処理したことを宣言する
            ' At box 32 the key is still marked handled, so focus simply stays put.
            If TextY < 32 Then
                Txtx(TextY + 1).Focus()
            End If

        ElseIf e.KeyCode = Keys.Up Then

            e.Handled = True '自分でキーを処理したことを宣言する
            ' At box 1, Up does nothing.
            If TextY > 1 Then
                Txtx(TextY - 1).Focus()
            End If

        Else

        End If

    End Sub

    Private Sub Txtx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TextY As Integer
        Dim i As Short

        'コントロール配列中のインデックスを取得
        TextY = maru_c_main.CtrlArr.GetIndex(sender, Txtx)

        '背景色の消去
        For i = 1 To 32
            Txtx(i).BackColor = System.Drawing.Color.White
        Next i
        Txtx(TextY).BackColor = System.Drawing.Color.Azure

        S_IK = TextY

    End Sub

    Private Sub CmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdU.Click
        Dim rtn As Long
        Dim i As Integer

        On Error GoTo Err_cmdU

        rtn = MsgBox("設定を登録しますか？",
                     vbYesNo Or vbInformation,
                     "確認")
        ' Any answer other than Yes leaves KaoTxt untouched.
        If rtn <> vbYes Then Exit Sub

        '各定義値を管理データと同じ値に変換
        For i = 1 To 32
            ' Uses the same offset as DataHyo, so each box is written back to the element it was
            ' loaded from.
            maru_c_main.KaoTxt(i - 1) = Txtx(i).Text
        Next i

        'データを設定する
        Call maru_c_main.HoniDataSet()

        ' Reached only if HoniDataSet raises no error. An error jumps to Err_cmdU after KaoTxt has
        ' already been overwritten.
        Call Me.Close()

        Exit Sub

Err_cmdU:
        rtn = MsgBox("登録時エラー！ " & vbCrLf & Err.Description,
                     vbExclamation,
                     "エラー")
        Call maru_c_main.KanriSet()
        Call MyBase.Dispose()

    End Sub

    Private Sub kao_set_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

End Class
