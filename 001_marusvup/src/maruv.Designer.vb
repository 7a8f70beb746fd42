<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class maruv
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
        Me.CmdUP = New System.Windows.Forms.Button()
        Me.CK1 = New System.Windows.Forms.CheckBox()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.BT3 = New System.Windows.Forms.Button()
        Me.BT4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CmdU
        '
        Me.CmdU.Enabled = False
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(249, 59)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(98, 31)
        Me.CmdU.TabIndex = 0
        Me.CmdU.Text = "実行"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'CmdUP
        '
        Me.CmdUP.Location = New System.Drawing.Point(249, 13)
        Me.CmdUP.Name = "CmdUP"
        Me.CmdUP.Size = New System.Drawing.Size(98, 31)
        Me.CmdUP.TabIndex = 1
        Me.CmdUP.Text = "アップロード"
        Me.CmdUP.UseVisualStyleBackColor = True
        '
        'CK1
        '
        Me.CK1.AutoSize = True
        Me.CK1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CK1.Location = New System.Drawing.Point(24, 66)
        Me.CK1.Name = "CK1"
        Me.CK1.Size = New System.Drawing.Size(86, 19)
        Me.CK1.TabIndex = 2
        Me.CK1.Text = "実行ロック"
        Me.CK1.UseVisualStyleBackColor = True
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(21, 19)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(165, 15)
        Me.LB1.TabIndex = 3
        Me.LB1.Text = ">>> バージョン確認中！"
        '
        'BT3
        '
        Me.BT3.Location = New System.Drawing.Point(149, 61)
        Me.BT3.Name = "BT3"
        Me.BT3.Size = New System.Drawing.Size(74, 23)
        Me.BT3.TabIndex = 4
        Me.BT3.Text = "プロセス"
        Me.BT3.UseVisualStyleBackColor = True
        Me.BT3.Visible = False
        '
        'BT4
        '
        Me.BT4.Location = New System.Drawing.Point(158, 32)
        Me.BT4.Name = "BT4"
        Me.BT4.Size = New System.Drawing.Size(74, 23)
        Me.BT4.TabIndex = 5
        Me.BT4.Text = "プロセスKILL"
        Me.BT4.UseVisualStyleBackColor = True
        Me.BT4.Visible = False
        '
        'maruv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(363, 102)
        Me.Controls.Add(Me.BT4)
        Me.Controls.Add(Me.BT3)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.CK1)
        Me.Controls.Add(Me.CmdUP)
        Me.Controls.Add(Me.CmdU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "maruv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "システムアップデート 操られ側"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdU As Button
    Friend WithEvents CmdUP As Button
    Friend WithEvents CK1 As CheckBox
    Friend WithEvents LB1 As Label
    Friend WithEvents BT3 As Button
    Friend WithEvents BT4 As Button
End Class
