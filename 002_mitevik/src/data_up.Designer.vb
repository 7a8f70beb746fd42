<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class data_up
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdU = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LB5 = New System.Windows.Forms.Label()
        Me.LB4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdU
        '
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(282, 129)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(88, 25)
        Me.CmdU.TabIndex = 86
        Me.CmdU.Text = "実行(&U)"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 19)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "設定をサーバーへアップロードします。"
        '
        'LB1
        '
        Me.LB1.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(14, 129)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(237, 19)
        Me.LB1.TabIndex = 87
        Me.LB1.Text = "アップロード状況"
        Me.LB1.Visible = False
        '
        'LB2
        '
        Me.LB2.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.LB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB2.Location = New System.Drawing.Point(14, 55)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(108, 19)
        Me.LB2.TabIndex = 88
        Me.LB2.Text = "データ登録日時"
        '
        'LB3
        '
        Me.LB3.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.LB3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.Location = New System.Drawing.Point(14, 86)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(108, 19)
        Me.LB3.TabIndex = 89
        Me.LB3.Text = "アップロード日時"
        '
        'LB5
        '
        Me.LB5.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.LB5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB5.Location = New System.Drawing.Point(128, 86)
        Me.LB5.Name = "LB5"
        Me.LB5.Size = New System.Drawing.Size(138, 19)
        Me.LB5.TabIndex = 91
        Me.LB5.Text = "yy/mm/dd hh:mm:ss"
        '
        'LB4
        '
        Me.LB4.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.LB4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB4.Location = New System.Drawing.Point(128, 55)
        Me.LB4.Name = "LB4"
        Me.LB4.Size = New System.Drawing.Size(155, 19)
        Me.LB4.TabIndex = 90
        Me.LB4.Text = "yy/mm/dd hh:mm:ss"
        '
        'data_up
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 165)
        Me.Controls.Add(Me.LB5)
        Me.Controls.Add(Me.LB4)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.CmdU)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "data_up"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アップロード"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdU As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents LB3 As System.Windows.Forms.Label
    Friend WithEvents LB5 As System.Windows.Forms.Label
    Friend WithEvents LB4 As System.Windows.Forms.Label
End Class
