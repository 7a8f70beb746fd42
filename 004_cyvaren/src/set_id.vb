' Lets the user edit a four-part server address and a user code, then stores them on maru_s_main
' and rebuilds two connection strings from them. On load, the five text boxes Txt1 to Txt5 are
' gathered into a 1-based array and share one set of Enter, KeyDown and Validating handlers.
' Saving copies the boxes to maru_s_main and calls ConnectSet, then UserIdCheck. If that check
' returns False, the user code falls back to the one held at load, and then KanriSet runs.
Imports System.ComponentModel

Public Class set_id
    ''' <summary>
    ''' Text of the box last entered, restored when validation rejects a new value.
    ''' </summary>
    Dim predat
    Dim PreUserCode '統合前使用していたユーザーコードを記憶
    Private Sub set_id_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KanriRead()
        Dim i As Int16
        ' Index 0 of TxtCtl and TxtC is never used, so the indexes match the box names Txt1 to
        ' Txt5.
        For i = 1 To 5
            TxtCtl(i) = "Txt" & CStr(i)
        Next
        For i = 1 To 5
            TxtC(i) = Controls(TxtCtl(i))
        Next
        For i = 1 To 5
            AddHandler Txtc(i).Enter, AddressOf Txtc_Enter
            AddHandler Txtc(i).Validating, AddressOf Txtc_Validating
            AddHandler Txtc(i).KeyDown, AddressOf Txtc_KeyDown
        Next
        TxtC(1).Text = maru_s_main.ipadd1
        TxtC(2).Text = maru_s_main.ipadd2
        TxtC(3).Text = maru_s_main.ipadd3
        TxtC(4).Text = maru_s_main.ipadd4
        TxtC(5).Text = maru_s_main.UserCode
        TXT7.Text = maru_s_main.Dbkubun
        ' Kept so a rejected user code can be undone in CmdUpd_Click.
        PreUserCode = maru_s_main.UserCode
    End Sub
    Dim TxtCtl(5) As String
    Dim TxtC(5) As TextBox
    Private Sub Txtc_Enter(sender As Object, e As EventArgs)
        Dim k As Integer = CtrlArr.GetIndex(sender, TxtC)
        TxtC(k).SelectionStart = 0
        TxtC(k).SelectAll()
        predat = TxtC(k).Text
    End Sub
    Private Sub Txtc_KeyDown(sender As Object, e As KeyEventArgs)
        Dim k As Integer = CtrlArr.GetIndex(sender, TxtC)
        ' Enter and Down move forward and wrap from box 5 to box 1, while Up stops at box 1 and
        ' does not wrap.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            If k < 5 Then
                TxtC(k + 1).Focus()
            Else
                TxtC(1).Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            If k > 1 Then
                TxtC(k - 1).Focus()
            End If
        Else
        End If
    End Sub
    Private Sub Txtc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim ctlindex As Integer, k As Long
        ctlindex = CtrlArr.GetIndex(sender, TxtC)
        ' Only the four address parts are checked (a number from 0 to 255). The user ID is not checked.
        If ctlindex <= 4 Then
            If Not IsNumeric(TxtC(ctlindex).Text) OrElse (Val(TxtC(ctlindex).Text) < 0 Or 255 < Val(TxtC(ctlindex).Text)) Then
                k = MsgBox("値が不正です。", MsgBoxStyle.Exclamation, "範囲外")
                TxtC(ctlindex).Text = predat
                ' Cancelling keeps focus in the box after its old text is put back.
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub

    Private Sub CmdUpd_Click(sender As Object, e As EventArgs) Handles CmdUpd.Click
        Dim k As Long
        ' CShort throws on empty or non-numeric text, which Validating guards only for boxes that
        ' have been entered.
        maru_s_main.ipadd1 = CShort(TxtC(1).Text)
        maru_s_main.ipadd2 = CShort(TxtC(2).Text)
        maru_s_main.ipadd3 = CShort(TxtC(3).Text)
        maru_s_main.ipadd4 = CShort(TxtC(4).Text)
        maru_s_main.UserCode = CStr(TxtC(5).Text)
        ' The connection strings are rebuilt from the new address before UserIdCheck is called.
        Call ConnectSet()
        maru_s_main.RLuser = UserIdCheck(maru_s_main.UserCode, 1)
        If maru_s_main.RLuser = False Then '操り名が存在せず、主人Ｉ登録してなければ、
            maru_s_main.UserCode = PreUserCode
        End If
        KanriSet()
        k = MsgBox("設定を登録しました。", MsgBoxStyle.Information, "登録")
        Me.Close()

    End Sub

    Private Sub set_id_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    '   IPアドレスから操り、主人用の接続文字を作る
    Public Sub ConnectSet()
        Dim serverU As String = ""
        Dim moji1 As String = ""
        Dim moji2 As String = ""
        ' When all four parts are 255, the named server is used instead of a numeric address.
        If maru_s_main.ipadd1 = 255 And maru_s_main.ipadd2 = 255 And maru_s_main.ipadd3 = 255 And maru_s_main.ipadd4 = 255 Then
            serverU = "dbserver.example\SQLEXPRESS"
        Else
            serverU = maru_s_main.ipadd1 & "." & maru_s_main.ipadd2 & "." & maru_s_main.ipadd3 & "." & maru_s_main.ipadd4 & "\SQLEXPRESS,1433"
        End If
        moji1 = ""
        moji1 = "Server=" & serverU & ";"
        moji1 = moji1 & "User ID=puser01;"
        moji1 = moji1 & "Password=YOUR_PASSWORD;"
        moji1 = moji1 & "Initial Catalog=giveid"
        maru_s_main.ConnectMojiA = moji1
        moji2 = ""
        moji2 = "Server=" & serverU & ";"
        moji2 = moji2 & "User ID=puser01;"
        moji2 = moji2 & "Password=YOUR_PASSWORD;"
        ' The catalog name gets Dbkubun appended, so Dbkubun "3" gives givedat3.
        moji2 = moji2 & "Initial Catalog=givedat" & maru_s_main.Dbkubun
        maru_s_main.ConnectMojiB = moji2
    End Sub

    Private Sub LB1_Click(sender As Object, e As EventArgs) Handles LB1.Click
        System.Diagnostics.Process.Start("https://vendor.example/info_honimaru")
    End Sub
End Class
