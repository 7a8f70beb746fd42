<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class set_id
	Inherits System.Windows.Forms.Form

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        CmdUpd = New Button()
        TXT7 = New TextBox()
        TXT4 = New TextBox()
        TXT3 = New TextBox()
        TXT2 = New TextBox()
        TXT5 = New TextBox()
        TXT1 = New TextBox()
        Label3 = New Label()
        Label2 = New Label()
        LB1 = New Label()
        Label1 = New Label()
        SuspendLayout()
        ' 
        ' CmdUpd
        ' 
        CmdUpd.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        CmdUpd.Location = New Point(249, 113)
        CmdUpd.Name = "CmdUpd"
        CmdUpd.Size = New Size(88, 25)
        CmdUpd.TabIndex = 1
        CmdUpd.Text = "登録(&U)"
        CmdUpd.UseVisualStyleBackColor = True
        ' 
        ' TXT7
        ' 
        TXT7.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        TXT7.BorderStyle = BorderStyle.FixedSingle
        TXT7.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TXT7.Location = New Point(257, 42)
        TXT7.Name = "TXT7"
        TXT7.Size = New Size(26, 22)
        TXT7.TabIndex = 107
        TXT7.TabStop = False
        TXT7.TextAlign = HorizontalAlignment.Center
        ' 
        ' TXT4
        ' 
        TXT4.BorderStyle = BorderStyle.FixedSingle
        TXT4.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TXT4.Location = New Point(298, 12)
        TXT4.Name = "TXT4"
        TXT4.Size = New Size(40, 22)
        TXT4.TabIndex = 106
        TXT4.TextAlign = HorizontalAlignment.Center
        ' 
        ' TXT3
        ' 
        TXT3.BorderStyle = BorderStyle.FixedSingle
        TXT3.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TXT3.Location = New Point(252, 12)
        TXT3.Name = "TXT3"
        TXT3.Size = New Size(40, 22)
        TXT3.TabIndex = 105
        TXT3.TextAlign = HorizontalAlignment.Center
        ' 
        ' TXT2
        ' 
        TXT2.BorderStyle = BorderStyle.FixedSingle
        TXT2.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TXT2.Location = New Point(206, 12)
        TXT2.Name = "TXT2"
        TXT2.Size = New Size(40, 22)
        TXT2.TabIndex = 104
        TXT2.TextAlign = HorizontalAlignment.Center
        ' 
        ' TXT5
        ' 
        TXT5.BorderStyle = BorderStyle.FixedSingle
        TXT5.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TXT5.Location = New Point(160, 42)
        TXT5.Name = "TXT5"
        TXT5.Size = New Size(91, 22)
        TXT5.TabIndex = 0
        ' 
        ' TXT1
        ' 
        TXT1.BorderStyle = BorderStyle.FixedSingle
        TXT1.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TXT1.Location = New Point(160, 12)
        TXT1.Name = "TXT1"
        TXT1.Size = New Size(40, 22)
        TXT1.TabIndex = 101
        TXT1.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label3.Location = New Point(15, 44)
        Label3.Name = "Label3"
        Label3.Size = New Size(69, 15)
        Label3.TabIndex = 99
        Label3.Text = "ユーザーID"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label2.Location = New Point(15, 14)
        Label2.Name = "Label2"
        Label2.Size = New Size(64, 15)
        Label2.TabIndex = 98
        Label2.Text = "IPアドレス"
        ' 
        ' LB1
        ' 
        LB1.AutoSize = True
        LB1.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Underline, GraphicsUnit.Point, CByte(128))
        LB1.ForeColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        LB1.Location = New Point(15, 117)
        LB1.Name = "LB1"
        LB1.Size = New Size(149, 15)
        LB1.TabIndex = 108
        LB1.Text = "ほにまるインフォメーション"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label1.Location = New Point(15, 78)
        Label1.Name = "Label1"
        Label1.Size = New Size(211, 15)
        Label1.TabIndex = 109
        Label1.Text = "操り側と同じIDを登録してください。"
        ' 
        ' set_id
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(349, 150)
        Controls.Add(Label1)
        Controls.Add(LB1)
        Controls.Add(CmdUpd)
        Controls.Add(TXT7)
        Controls.Add(TXT4)
        Controls.Add(TXT3)
        Controls.Add(TXT2)
        Controls.Add(TXT5)
        Controls.Add(TXT1)
        Controls.Add(Label3)
        Controls.Add(Label2)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "set_id"
        StartPosition = FormStartPosition.CenterScreen
        Text = "ID登録"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents CmdUpd As Button
    Friend WithEvents TXT7 As TextBox
    Friend WithEvents TXT4 As TextBox
    Friend WithEvents TXT3 As TextBox
    Friend WithEvents TXT2 As TextBox
    Friend WithEvents TXT5 As TextBox
    Friend WithEvents TXT1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LB1 As Label
    Friend WithEvents Label1 As Label
End Class
