<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dousa_set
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
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ControlKeyCombo = New System.Windows.Forms.ComboBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShiftCheck = New System.Windows.Forms.CheckBox()
        Me.VoiceEngineButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(119, 16)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(29, 22)
        Me.TXT1.TabIndex = 102
        Me.TXT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "制御キー"
        '
        'ControlKeyCombo
        '
        Me.ControlKeyCombo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ControlKeyCombo.FormattingEnabled = True
        Me.ControlKeyCombo.Location = New System.Drawing.Point(210, 54)
        Me.ControlKeyCombo.Name = "ControlKeyCombo"
        Me.ControlKeyCombo.Size = New System.Drawing.Size(52, 23)
        Me.ControlKeyCombo.TabIndex = 107
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(210, 107)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 109
        Me.CmdUpd.Text = "登録(&U)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(189, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 15)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "+"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 15)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "読込間隔"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(172, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 15)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "(1/10秒)"
        '
        'ShiftCheck
        '
        Me.ShiftCheck.AutoSize = True
        Me.ShiftCheck.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ShiftCheck.Location = New System.Drawing.Point(124, 56)
        Me.ShiftCheck.Name = "ShiftCheck"
        Me.ShiftCheck.Size = New System.Drawing.Size(56, 19)
        Me.ShiftCheck.TabIndex = 106
        Me.ShiftCheck.Text = "Shift"
        Me.ShiftCheck.UseVisualStyleBackColor = True
        '
        'VoiceEngineButton
        '
        Me.VoiceEngineButton.Location = New System.Drawing.Point(37, 101)
        Me.VoiceEngineButton.Name = "VoiceEngineButton"
        Me.VoiceEngineButton.Size = New System.Drawing.Size(85, 30)
        Me.VoiceEngineButton.TabIndex = 115
        Me.VoiceEngineButton.Text = "音声エンジン"
        Me.VoiceEngineButton.UseVisualStyleBackColor = True
        Me.VoiceEngineButton.Visible = False
        '
        'dousa_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 147)
        Me.Controls.Add(Me.VoiceEngineButton)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.ControlKeyCombo)
        Me.Controls.Add(Me.ShiftCheck)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXT1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dousa_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "動作設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TXT1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ControlKeyCombo As ComboBox
    Friend WithEvents CmdUpd As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ShiftCheck As CheckBox
    Friend WithEvents VoiceEngineButton As Button
End Class
