<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class main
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
        Me.components = New System.ComponentModel.Container()
        Me.ChaPicture = New System.Windows.Forms.PictureBox()
        Me.CmdTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ChaPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChaPicture
        '
        Me.ChaPicture.BackColor = System.Drawing.Color.Transparent
        Me.ChaPicture.Location = New System.Drawing.Point(0, 0)
        Me.ChaPicture.Name = "ChaPicture"
        Me.ChaPicture.Size = New System.Drawing.Size(200, 200)
        Me.ChaPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ChaPicture.TabIndex = 0
        Me.ChaPicture.TabStop = False
        '
        'CmdTimer
        '
        Me.CmdTimer.Interval = 500
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 360)
        Me.Controls.Add(Me.ChaPicture)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "main"
        Me.TopMost = True
        CType(Me.ChaPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ChaPicture As PictureBox
    Friend WithEvents CmdTimer As Timer
End Class
