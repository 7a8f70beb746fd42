<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class id_set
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.TXT6 = New System.Windows.Forms.TextBox()
        Me.TXT5 = New System.Windows.Forms.TextBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.TXT3 = New System.Windows.Forms.TextBox()
        Me.TXT4 = New System.Windows.Forms.TextBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.CmdRR = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LB10 = New System.Windows.Forms.Label()
        Me.CmdLL = New System.Windows.Forms.Button()
        Me.LB7 = New System.Windows.Forms.Label()
        Me.LB8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        Me.Label1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "IPアドレス"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ユーザーID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ユーザーメールアドレス"
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(167, 16)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(40, 22)
        Me.TXT1.TabIndex = 0
        Me.TXT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT6
        '
        Me.TXT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT6.Location = New System.Drawing.Point(167, 72)
        Me.TXT6.Name = "TXT6"
        Me.TXT6.Size = New System.Drawing.Size(231, 22)
        Me.TXT6.TabIndex = 1
        '
        'TXT5
        '
        Me.TXT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT5.Location = New System.Drawing.Point(167, 44)
        Me.TXT5.Name = "TXT5"
        Me.TXT5.Size = New System.Drawing.Size(91, 22)
        Me.TXT5.TabIndex = 0
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT2.Location = New System.Drawing.Point(213, 16)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(40, 22)
        Me.TXT2.TabIndex = 1
        Me.TXT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT3
        '
        Me.TXT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT3.Location = New System.Drawing.Point(259, 16)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.Size = New System.Drawing.Size(40, 22)
        Me.TXT3.TabIndex = 2
        Me.TXT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT4
        '
        Me.TXT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT4.Location = New System.Drawing.Point(305, 16)
        Me.TXT4.Name = "TXT4"
        Me.TXT4.Size = New System.Drawing.Size(40, 22)
        Me.TXT4.TabIndex = 3
        Me.TXT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(381, 188)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 6
        Me.CmdUpd.Text = "登録(&U)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 96
        Me.Label6.Text = "使用期限"
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LB1.Location = New System.Drawing.Point(22, 191)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(149, 15)
        Me.LB1.TabIndex = 109
        Me.LB1.Text = "ほにまるインフォメーション"
        '
        'CmdRR
        '
        Me.CmdRR.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdRR.Location = New System.Drawing.Point(289, 137)
        Me.CmdRR.Name = "CmdRR"
        Me.CmdRR.Size = New System.Drawing.Size(54, 25)
        Me.CmdRR.TabIndex = 110
        Me.CmdRR.Text = "解除"
        Me.CmdRR.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 15)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "使用者ロック"
        '
        'LB10
        '
        Me.LB10.AutoSize = True
        Me.LB10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB10.Location = New System.Drawing.Point(167, 142)
        Me.LB10.Name = "LB10"
        Me.LB10.Size = New System.Drawing.Size(84, 17)
        Me.LB10.TabIndex = 112
        Me.LB10.Text = "使用者ロック"
        '
        'CmdLL
        '
        Me.CmdLL.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdLL.Location = New System.Drawing.Point(349, 137)
        Me.CmdLL.Name = "CmdLL"
        Me.CmdLL.Size = New System.Drawing.Size(49, 25)
        Me.CmdLL.TabIndex = 113
        Me.CmdLL.Text = "ロック"
        Me.CmdLL.UseVisualStyleBackColor = True
        '
        'LB7
        '
        Me.LB7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LB7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB7.Location = New System.Drawing.Point(264, 45)
        Me.LB7.Name = "LB7"
        Me.LB7.Size = New System.Drawing.Size(29, 22)
        Me.LB7.TabIndex = 114
        Me.LB7.Text = "LB7"
        Me.LB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB8
        '
        Me.LB8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LB8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB8.Location = New System.Drawing.Point(167, 102)
        Me.LB8.Name = "LB8"
        Me.LB8.Size = New System.Drawing.Size(76, 22)
        Me.LB8.TabIndex = 115
        Me.LB8.Text = "LB8"
        Me.LB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'id_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 225)
        Me.Controls.Add(Me.LB8)
        Me.Controls.Add(Me.LB7)
        Me.Controls.Add(Me.CmdLL)
        Me.Controls.Add(Me.LB10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmdRR)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.TXT4)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.TXT5)
        Me.Controls.Add(Me.TXT6)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "id_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ID登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TXT1 As TextBox
    Friend WithEvents TXT6 As TextBox
    Friend WithEvents TXT5 As TextBox
    Friend WithEvents TXT2 As TextBox
    Friend WithEvents TXT3 As TextBox
    Friend WithEvents TXT4 As TextBox
    Friend WithEvents CmdUpd As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents LB1 As Label
    Friend WithEvents CmdRR As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents LB10 As Label
    Friend WithEvents CmdLL As Button
    Friend WithEvents LB7 As Label
    Friend WithEvents LB8 As Label
End Class
