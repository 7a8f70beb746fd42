<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class init_set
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
        Me.LockCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdU
        '
        Me.CmdU.Enabled = False
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(225, 64)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(88, 25)
        Me.CmdU.TabIndex = 86
        Me.CmdU.Text = "実行(&U)"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'LockCheckBox
        '
        Me.LockCheckBox.AutoSize = True
        Me.LockCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LockCheckBox.Location = New System.Drawing.Point(227, 24)
        Me.LockCheckBox.Name = "CK1"
        Me.LockCheckBox.Size = New System.Drawing.Size(86, 19)
        Me.LockCheckBox.TabIndex = 85
        Me.LockCheckBox.Text = "実行ロック"
        Me.LockCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 15)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "設定を出荷時に戻します。"
        '
        'init_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 100)
        Me.Controls.Add(Me.CmdU)
        Me.Controls.Add(Me.LockCheckBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "init_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "初期化"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdU As Button
    Friend WithEvents LockCheckBox As CheckBox
    Friend WithEvents Label1 As Label
End Class
