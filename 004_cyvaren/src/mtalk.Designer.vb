<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mtalk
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
        Me.LBTALK = New System.Windows.Forms.Label()
        Me.LifetimeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BlinkTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SlideTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LBTALK
        '
        Me.LBTALK.AutoSize = True
        Me.LBTALK.BackColor = System.Drawing.Color.Transparent
        Me.LBTALK.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBTALK.Location = New System.Drawing.Point(34, 23)
        Me.LBTALK.Name = "LBTALK"
        Me.LBTALK.Size = New System.Drawing.Size(107, 48)
        Me.LBTALK.TabIndex = 0
        Me.LBTALK.Text = "Talk"
        '
        'LifetimeTimer
        '
        Me.LifetimeTimer.Interval = 1000
        '
        'BlinkTimer
        '
        Me.BlinkTimer.Interval = 300
        '
        'SlideTimer
        '
        Me.SlideTimer.Interval = 8
        '
        'mtalk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 115)
        Me.Controls.Add(Me.LBTALK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "mtalk"
        Me.Text = "Form1"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBTALK As Label
    Friend WithEvents LifetimeTimer As Timer
    Friend WithEvents BlinkTimer As Timer
    Friend WithEvents SlideTimer As Timer
End Class
