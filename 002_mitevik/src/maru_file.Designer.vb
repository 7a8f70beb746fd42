<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class maru_file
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
        Me.LB1 = New System.Windows.Forms.Label()
        Me.CmdS = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.CmdL = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.Text = "保存先"
        '
        'LB1
        '
        Me.LB1.BackColor = System.Drawing.Color.White
        Me.LB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(75, 10)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(400, 22)
        Me.LB1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdS
        '
        Me.CmdS.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdS.Location = New System.Drawing.Point(485, 9)
        Me.CmdS.Name = "CmdS"
        Me.CmdS.Size = New System.Drawing.Size(88, 25)
        Me.CmdS.TabIndex = 0
        Me.CmdS.Text = "保存(&S)"
        Me.CmdS.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.Text = "読込元"
        '
        'LB2
        '
        Me.LB2.BackColor = System.Drawing.Color.White
        Me.LB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB2.Location = New System.Drawing.Point(75, 44)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(400, 22)
        Me.LB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdL
        '
        Me.CmdL.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdL.Location = New System.Drawing.Point(485, 43)
        Me.CmdL.Name = "CmdL"
        Me.CmdL.Size = New System.Drawing.Size(88, 25)
        Me.CmdL.TabIndex = 1
        Me.CmdL.Text = "読込(&L)"
        Me.CmdL.UseVisualStyleBackColor = True
        '
        'maru_file
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 80)
        Me.Controls.Add(Me.CmdL)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmdS)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "maru_file"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定ファイル"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents LB1 As Label
    Friend WithEvents CmdS As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents LB2 As Label
    Friend WithEvents CmdL As Button
End Class
