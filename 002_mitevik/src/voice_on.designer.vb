<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class voice_on
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.CmdStp = New System.Windows.Forms.Button()
        Me.CmdA = New System.Windows.Forms.Button()
        Me.CmdC = New System.Windows.Forms.Button()
        Me.TM1 = New System.Windows.Forms.Timer(Me.components)
        Me.LB2 = New System.Windows.Forms.Label()
        Me.PgBar1 = New System.Windows.Forms.ProgressBar()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CmdB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CmdStp
        '
        Me.CmdStp.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdStp.Location = New System.Drawing.Point(205, 7)
        Me.CmdStp.Name = "CmdStp"
        Me.CmdStp.Size = New System.Drawing.Size(88, 25)
        Me.CmdStp.TabIndex = 82
        Me.CmdStp.Text = "STOP(&X)"
        Me.CmdStp.UseVisualStyleBackColor = True
        Me.CmdStp.Visible = False
        '
        'CmdA
        '
        Me.CmdA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdA.Location = New System.Drawing.Point(205, 36)
        Me.CmdA.Name = "CmdA"
        Me.CmdA.Size = New System.Drawing.Size(88, 25)
        Me.CmdA.TabIndex = 80
        Me.CmdA.Text = "録音(&A)"
        Me.CmdA.UseVisualStyleBackColor = True
        '
        'CmdC
        '
        Me.CmdC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdC.Location = New System.Drawing.Point(393, 36)
        Me.CmdC.Name = "CmdC"
        Me.CmdC.Size = New System.Drawing.Size(88, 25)
        Me.CmdC.TabIndex = 85
        Me.CmdC.Text = "Volume(&C)"
        Me.CmdC.UseVisualStyleBackColor = True
        '
        'TM1
        '
        Me.TM1.Interval = 500
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(123, 15)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(71, 12)
        Me.LB2.TabIndex = 91
        Me.LB2.Text = "タイムオーバー"
        Me.LB2.Visible = False
        '
        'PgBar1
        '
        Me.PgBar1.Location = New System.Drawing.Point(12, 45)
        Me.PgBar1.Name = "PgBar1"
        Me.PgBar1.Size = New System.Drawing.Size(143, 10)
        Me.PgBar1.TabIndex = 90
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.Location = New System.Drawing.Point(12, 12)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(69, 17)
        Me.LB3.TabIndex = 89
        Me.LB3.Text = " 待機中 "
        '
        'CmdB
        '
        Me.CmdB.Enabled = False
        Me.CmdB.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdB.Location = New System.Drawing.Point(299, 36)
        Me.CmdB.Name = "CmdB"
        Me.CmdB.Size = New System.Drawing.Size(88, 25)
        Me.CmdB.TabIndex = 92
        Me.CmdB.Text = "再生(&B)"
        Me.CmdB.UseVisualStyleBackColor = True
        '
        'voice_on
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 69)
        Me.Controls.Add(Me.CmdB)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.PgBar1)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.CmdC)
        Me.Controls.Add(Me.CmdStp)
        Me.Controls.Add(Me.CmdA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "voice_on"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "声の録音"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdStp As Button
    Friend WithEvents CmdA As Button
    Friend WithEvents CmdC As Button
    Friend WithEvents TM1 As Timer
    Friend WithEvents LB2 As Label
    Friend WithEvents PgBar1 As ProgressBar
    Friend WithEvents LB3 As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents CmdB As Button
End Class
