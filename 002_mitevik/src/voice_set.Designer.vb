<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class voice_set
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
        Me.LB1 = New System.Windows.Forms.Label()
        Me.DUPD1 = New System.Windows.Forms.DomainUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DUPD2 = New System.Windows.Forms.DomainUpDown()
        Me.DUPD3 = New System.Windows.Forms.DomainUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DUPD6 = New System.Windows.Forms.DomainUpDown()
        Me.DUPD5 = New System.Windows.Forms.DomainUpDown()
        Me.DUPD4 = New System.Windows.Forms.DomainUpDown()
        Me.DUPD9 = New System.Windows.Forms.DomainUpDown()
        Me.DUPD8 = New System.Windows.Forms.DomainUpDown()
        Me.DUPD7 = New System.Windows.Forms.DomainUpDown()
        Me.CmdX = New System.Windows.Forms.Button()
        Me.CmdU = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LB1
        '
        Me.LB1.BackColor = System.Drawing.SystemColors.Control
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(12, 9)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(710, 20)
        Me.LB1.TabIndex = 89
        Me.LB1.Text = "LB1"
        '
        'DUPD1
        '
        Me.DUPD1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD1.Items.Add("10")
        Me.DUPD1.Items.Add("9")
        Me.DUPD1.Items.Add("8")
        Me.DUPD1.Items.Add("7")
        Me.DUPD1.Items.Add("6")
        Me.DUPD1.Items.Add("5")
        Me.DUPD1.Items.Add("4")
        Me.DUPD1.Items.Add("3")
        Me.DUPD1.Items.Add("2")
        Me.DUPD1.Items.Add("1")
        Me.DUPD1.Location = New System.Drawing.Point(118, 97)
        Me.DUPD1.Name = "DUPD1"
        Me.DUPD1.Size = New System.Drawing.Size(44, 22)
        Me.DUPD1.TabIndex = 91
        Me.DUPD1.Text = "10"
        Me.DUPD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 15)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "再生 音量" & Global.Microsoft.VisualBasic.ChrW(12288)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(90, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 15)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "高"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(90, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 15)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "普"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(90, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 15)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "低"
        '
        'DUPD2
        '
        Me.DUPD2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD2.Items.Add("10")
        Me.DUPD2.Items.Add("9")
        Me.DUPD2.Items.Add("8")
        Me.DUPD2.Items.Add("7")
        Me.DUPD2.Items.Add("6")
        Me.DUPD2.Items.Add("5")
        Me.DUPD2.Items.Add("4")
        Me.DUPD2.Items.Add("3")
        Me.DUPD2.Items.Add("2")
        Me.DUPD2.Items.Add("1")
        Me.DUPD2.Location = New System.Drawing.Point(118, 131)
        Me.DUPD2.Name = "DUPD2"
        Me.DUPD2.Size = New System.Drawing.Size(44, 22)
        Me.DUPD2.TabIndex = 96
        Me.DUPD2.Text = "10"
        Me.DUPD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DUPD3
        '
        Me.DUPD3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD3.Items.Add("10")
        Me.DUPD3.Items.Add("9")
        Me.DUPD3.Items.Add("8")
        Me.DUPD3.Items.Add("7")
        Me.DUPD3.Items.Add("6")
        Me.DUPD3.Items.Add("5")
        Me.DUPD3.Items.Add("4")
        Me.DUPD3.Items.Add("3")
        Me.DUPD3.Items.Add("2")
        Me.DUPD3.Items.Add("1")
        Me.DUPD3.Location = New System.Drawing.Point(118, 166)
        Me.DUPD3.Name = "DUPD3"
        Me.DUPD3.Size = New System.Drawing.Size(44, 22)
        Me.DUPD3.TabIndex = 97
        Me.DUPD3.Text = "10"
        Me.DUPD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(205, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 15)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "PC声 音量" & Global.Microsoft.VisualBasic.ChrW(12288)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(402, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 15)
        Me.Label7.TabIndex = 99
        Me.Label7.Text = "PC声 スピード"
        '
        'DUPD6
        '
        Me.DUPD6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD6.Items.Add("10")
        Me.DUPD6.Items.Add("9")
        Me.DUPD6.Items.Add("8")
        Me.DUPD6.Items.Add("7")
        Me.DUPD6.Items.Add("6")
        Me.DUPD6.Items.Add("5")
        Me.DUPD6.Items.Add("4")
        Me.DUPD6.Items.Add("3")
        Me.DUPD6.Items.Add("2")
        Me.DUPD6.Items.Add("1")
        Me.DUPD6.Location = New System.Drawing.Point(316, 166)
        Me.DUPD6.Name = "DUPD6"
        Me.DUPD6.Size = New System.Drawing.Size(44, 22)
        Me.DUPD6.TabIndex = 102
        Me.DUPD6.Text = "10"
        Me.DUPD6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DUPD5
        '
        Me.DUPD5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD5.Items.Add("10")
        Me.DUPD5.Items.Add("9")
        Me.DUPD5.Items.Add("8")
        Me.DUPD5.Items.Add("7")
        Me.DUPD5.Items.Add("6")
        Me.DUPD5.Items.Add("5")
        Me.DUPD5.Items.Add("4")
        Me.DUPD5.Items.Add("3")
        Me.DUPD5.Items.Add("2")
        Me.DUPD5.Items.Add("1")
        Me.DUPD5.Location = New System.Drawing.Point(316, 131)
        Me.DUPD5.Name = "DUPD5"
        Me.DUPD5.Size = New System.Drawing.Size(44, 22)
        Me.DUPD5.TabIndex = 101
        Me.DUPD5.Text = "10"
        Me.DUPD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DUPD4
        '
        Me.DUPD4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD4.Items.Add("10")
        Me.DUPD4.Items.Add("9")
        Me.DUPD4.Items.Add("8")
        Me.DUPD4.Items.Add("7")
        Me.DUPD4.Items.Add("6")
        Me.DUPD4.Items.Add("5")
        Me.DUPD4.Items.Add("4")
        Me.DUPD4.Items.Add("3")
        Me.DUPD4.Items.Add("2")
        Me.DUPD4.Items.Add("1")
        Me.DUPD4.Location = New System.Drawing.Point(316, 97)
        Me.DUPD4.Name = "DUPD4"
        Me.DUPD4.Size = New System.Drawing.Size(44, 22)
        Me.DUPD4.TabIndex = 100
        Me.DUPD4.Text = "10"
        Me.DUPD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DUPD9
        '
        Me.DUPD9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD9.Items.Add("10")
        Me.DUPD9.Items.Add("9")
        Me.DUPD9.Items.Add("8")
        Me.DUPD9.Items.Add("7")
        Me.DUPD9.Items.Add("6")
        Me.DUPD9.Items.Add("5")
        Me.DUPD9.Items.Add("4")
        Me.DUPD9.Items.Add("3")
        Me.DUPD9.Items.Add("2")
        Me.DUPD9.Items.Add("1")
        Me.DUPD9.Location = New System.Drawing.Point(527, 168)
        Me.DUPD9.Name = "DUPD9"
        Me.DUPD9.Size = New System.Drawing.Size(44, 22)
        Me.DUPD9.TabIndex = 105
        Me.DUPD9.Text = "10"
        Me.DUPD9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DUPD8
        '
        Me.DUPD8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD8.Items.Add("10")
        Me.DUPD8.Items.Add("9")
        Me.DUPD8.Items.Add("8")
        Me.DUPD8.Items.Add("7")
        Me.DUPD8.Items.Add("6")
        Me.DUPD8.Items.Add("5")
        Me.DUPD8.Items.Add("4")
        Me.DUPD8.Items.Add("3")
        Me.DUPD8.Items.Add("2")
        Me.DUPD8.Items.Add("1")
        Me.DUPD8.Location = New System.Drawing.Point(527, 133)
        Me.DUPD8.Name = "DUPD8"
        Me.DUPD8.Size = New System.Drawing.Size(44, 22)
        Me.DUPD8.TabIndex = 104
        Me.DUPD8.Text = "10"
        Me.DUPD8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DUPD7
        '
        Me.DUPD7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DUPD7.Items.Add("10")
        Me.DUPD7.Items.Add("9")
        Me.DUPD7.Items.Add("8")
        Me.DUPD7.Items.Add("7")
        Me.DUPD7.Items.Add("6")
        Me.DUPD7.Items.Add("5")
        Me.DUPD7.Items.Add("4")
        Me.DUPD7.Items.Add("3")
        Me.DUPD7.Items.Add("2")
        Me.DUPD7.Items.Add("1")
        Me.DUPD7.Location = New System.Drawing.Point(527, 99)
        Me.DUPD7.Name = "DUPD7"
        Me.DUPD7.Size = New System.Drawing.Size(44, 22)
        Me.DUPD7.TabIndex = 103
        Me.DUPD7.Text = "10"
        Me.DUPD7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmdX
        '
        Me.CmdX.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdX.Location = New System.Drawing.Point(607, 97)
        Me.CmdX.Name = "CmdX"
        Me.CmdX.Size = New System.Drawing.Size(88, 25)
        Me.CmdX.TabIndex = 107
        Me.CmdX.Text = "再生(&X)"
        Me.CmdX.UseVisualStyleBackColor = True
        '
        'CmdU
        '
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(607, 209)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(88, 25)
        Me.CmdU.TabIndex = 106
        Me.CmdU.Text = "登録(&U)"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(288, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 15)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "低"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(288, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 15)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "普"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(288, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 15)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "高"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(499, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 15)
        Me.Label11.TabIndex = 113
        Me.Label11.Text = "遅"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(499, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 15)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "普"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(499, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 15)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "早"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 214)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(471, 15)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "PC声は音量設定時は普通スピードで、スピード設定時は高温で再生されます。"
        '
        'LB2
        '
        Me.LB2.BackColor = System.Drawing.SystemColors.Control
        Me.LB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB2.Location = New System.Drawing.Point(12, 33)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(710, 20)
        Me.LB2.TabIndex = 115
        Me.LB2.Text = "LB2"
        '
        'LB3
        '
        Me.LB3.BackColor = System.Drawing.SystemColors.Control
        Me.LB3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.Location = New System.Drawing.Point(12, 57)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(710, 20)
        Me.LB3.TabIndex = 116
        Me.LB3.Text = "LB3"
        '
        'voice_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 250)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CmdX)
        Me.Controls.Add(Me.CmdU)
        Me.Controls.Add(Me.DUPD9)
        Me.Controls.Add(Me.DUPD8)
        Me.Controls.Add(Me.DUPD7)
        Me.Controls.Add(Me.DUPD6)
        Me.Controls.Add(Me.DUPD5)
        Me.Controls.Add(Me.DUPD4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DUPD3)
        Me.Controls.Add(Me.DUPD2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DUPD1)
        Me.Controls.Add(Me.LB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "voice_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "音声の設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB1 As Label
    Friend WithEvents DUPD1 As DomainUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents DUPD2 As DomainUpDown
    Friend WithEvents DUPD3 As DomainUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents DUPD6 As DomainUpDown
    Friend WithEvents DUPD5 As DomainUpDown
    Friend WithEvents DUPD4 As DomainUpDown
    Friend WithEvents DUPD9 As DomainUpDown
    Friend WithEvents DUPD8 As DomainUpDown
    Friend WithEvents DUPD7 As DomainUpDown
    Friend WithEvents CmdX As Button
    Friend WithEvents CmdU As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LB2 As Label
    Friend WithEvents LB3 As Label
End Class
