<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class voice_lv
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
        Me.components = New System.ComponentModel.Container()
        Me.CmdU = New System.Windows.Forms.Button()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.TM1 = New System.Windows.Forms.Timer(Me.components)
        Me.PgBar1 = New System.Windows.Forms.ProgressBar()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdU
        '
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(193, 33)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(88, 25)
        Me.CmdU.TabIndex = 83
        Me.CmdU.Text = "送信(&U)"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(12, 14)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(69, 17)
        Me.LB1.TabIndex = 84
        Me.LB1.Text = " 待機中 "
        '
        'TM1
        '
        Me.TM1.Interval = 500
        '
        'PgBar1
        '
        Me.PgBar1.Location = New System.Drawing.Point(12, 45)
        Me.PgBar1.Name = "PgBar1"
        Me.PgBar1.Size = New System.Drawing.Size(143, 10)
        Me.PgBar1.TabIndex = 85
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(123, 17)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(71, 12)
        Me.LB2.TabIndex = 86
        Me.LB2.Text = "タイムオーバー"
        Me.LB2.Visible = False
        '
        'voice_lv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(293, 68)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.PgBar1)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.CmdU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "voice_lv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "トーク送信"
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents CmdU As Button
    Friend WithEvents LB1 As Label
    Friend WithEvents TM1 As Timer
    Friend WithEvents PgBar1 As ProgressBar
    Friend WithEvents LB2 As Label
End Class
