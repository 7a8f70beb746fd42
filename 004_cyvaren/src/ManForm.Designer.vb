<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ManForm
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
        Me.ManPicture = New System.Windows.Forms.PictureBox()
        Me.LifeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BlinkTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ManPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ManPicture
        '
        Me.ManPicture.Location = New System.Drawing.Point(24, 12)
        Me.ManPicture.Name = "ManPicture"
        Me.ManPicture.Size = New System.Drawing.Size(350, 222)
        Me.ManPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ManPicture.TabIndex = 0
        Me.ManPicture.TabStop = False
        '
        'LifeTimer
        '
        Me.LifeTimer.Interval = 1000
        '
        'BlinkTimer
        '
        Me.BlinkTimer.Interval = 300
        '
        'ManForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 288)
        Me.Controls.Add(Me.ManPicture)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ManForm"
        Me.Text = "Form1"
        Me.TopMost = True
        CType(Me.ManPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ManPicture As PictureBox
    Friend WithEvents LifeTimer As Timer
    Friend WithEvents BlinkTimer As Timer
End Class
