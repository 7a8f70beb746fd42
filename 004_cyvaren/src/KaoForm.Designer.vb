<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KaoForm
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
        Me.KaoLabel = New System.Windows.Forms.Label()
        Me.KaoLifeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.KaoBlinkTimer = New System.Windows.Forms.Timer(Me.components)
        Me.KaoSlideTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'KaoLabel
        '
        Me.KaoLabel.AutoSize = True
        Me.KaoLabel.BackColor = System.Drawing.Color.Transparent
        Me.KaoLabel.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KaoLabel.Location = New System.Drawing.Point(24, 25)
        Me.KaoLabel.Name = "KaoLabel"
        Me.KaoLabel.Size = New System.Drawing.Size(99, 48)
        Me.KaoLabel.TabIndex = 1
        Me.KaoLabel.Text = "Kao"
        '
        'KaoLifeTimer
        '
        Me.KaoLifeTimer.Interval = 1000
        '
        'KaoBlinkTimer
        '
        Me.KaoBlinkTimer.Interval = 300
        '
        'KaoSlideTimer
        '
        Me.KaoSlideTimer.Interval = 8
        '
        'KaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 94)
        Me.Controls.Add(Me.KaoLabel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "KaoForm"
        Me.Text = "Form1"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KaoLabel As Label
    Friend WithEvents KaoLifeTimer As Timer
    Friend WithEvents KaoBlinkTimer As Timer
    Friend WithEvents KaoSlideTimer As Timer
End Class
