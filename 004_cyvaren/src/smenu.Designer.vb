<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smenu))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlayMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperationItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvironmentMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdRegisterItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.VersionUpButton = New System.Windows.Forms.Button()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayMenu, Me.SettingsMenu, Me.EnvironmentMenu, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(537, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlayMenu
        '
        Me.PlayMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartItem, Me.ExitItem})
        Me.PlayMenu.Name = "PlayMenu"
        Me.PlayMenu.Size = New System.Drawing.Size(62, 20)
        Me.PlayMenu.Text = "プレイ(&A)"
        '
        'StartItem
        '
        Me.StartItem.Image = CType(resources.GetObject("MN110.Image"), System.Drawing.Image)
        Me.StartItem.Name = "StartItem"
        Me.StartItem.Size = New System.Drawing.Size(114, 22)
        Me.StartItem.Text = "起動(&A)"
        '
        'ExitItem
        '
        Me.ExitItem.Image = CType(resources.GetObject("MN120.Image"), System.Drawing.Image)
        Me.ExitItem.Name = "ExitItem"
        Me.ExitItem.Size = New System.Drawing.Size(114, 22)
        Me.ExitItem.Text = "終了(&X)"
        '
        'SettingsMenu
        '
        Me.SettingsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataItem, Me.OperationItem})
        Me.SettingsMenu.Name = "SettingsMenu"
        Me.SettingsMenu.Size = New System.Drawing.Size(58, 20)
        Me.SettingsMenu.Text = "設定(&B)"
        '
        'DataItem
        '
        Me.DataItem.Name = "DataItem"
        Me.DataItem.Size = New System.Drawing.Size(116, 22)
        Me.DataItem.Text = "データ(&A)"
        '
        'OperationItem
        '
        Me.OperationItem.Name = "OperationItem"
        Me.OperationItem.Size = New System.Drawing.Size(116, 22)
        Me.OperationItem.Text = "動作(&B)"
        '
        'EnvironmentMenu
        '
        Me.EnvironmentMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IdRegisterItem, Me.ResetItem})
        Me.EnvironmentMenu.Name = "EnvironmentMenu"
        Me.EnvironmentMenu.Size = New System.Drawing.Size(58, 20)
        Me.EnvironmentMenu.Text = "環境(&C)"
        '
        'IdRegisterItem
        '
        Me.IdRegisterItem.Checked = True
        Me.IdRegisterItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IdRegisterItem.Name = "IdRegisterItem"
        Me.IdRegisterItem.Size = New System.Drawing.Size(125, 22)
        Me.IdRegisterItem.Text = "ID登録(&A)"
        '
        'ResetItem
        '
        Me.ResetItem.Name = "ResetItem"
        Me.ResetItem.Size = New System.Drawing.Size(125, 22)
        Me.ResetItem.Text = "初期化(&B)"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(65, 20)
        Me.HelpMenu.Text = "ヘルプ(&H)"
        '
        'HelpItem
        '
        Me.HelpItem.Image = CType(resources.GetObject("NM410.Image"), System.Drawing.Image)
        Me.HelpItem.Name = "HelpItem"
        Me.HelpItem.Size = New System.Drawing.Size(120, 22)
        Me.HelpItem.Text = "ヘルプ(&H)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(24, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(285, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Copyright(c) Sample Works.LTD 1997-2023"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("BIZ UDゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(23, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "操られ側システム"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("BIZ UDゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(22, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 27)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "ほにまる"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(24, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Lastupdate 2023.12.16"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(356, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(169, 169)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Green
        Me.StatusLabel.Location = New System.Drawing.Point(31, 121)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(239, 15)
        Me.StatusLabel.TabIndex = 12
        Me.StatusLabel.Text = ">>> 起動時ネットワーク接続処理中"
        '
        'VersionUpButton
        '
        Me.VersionUpButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VersionUpButton.Location = New System.Drawing.Point(278, 181)
        Me.VersionUpButton.Name = "VersionUpButton"
        Me.VersionUpButton.Size = New System.Drawing.Size(49, 22)
        Me.VersionUpButton.TabIndex = 11
        Me.VersionUpButton.Text = "VerUP"
        Me.VersionUpButton.UseVisualStyleBackColor = False
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.VersionLabel.Location = New System.Drawing.Point(202, 183)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(63, 15)
        Me.VersionLabel.TabIndex = 13
        Me.VersionLabel.Text = "Ver1.09"
        '
        'smenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(537, 216)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.VersionUpButton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "smenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ほにまる（１号機）"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents PlayMenu As ToolStripMenuItem
    Friend WithEvents StartItem As ToolStripMenuItem
    Friend WithEvents ExitItem As ToolStripMenuItem
    Friend WithEvents EnvironmentMenu As ToolStripMenuItem
    Friend WithEvents IdRegisterItem As ToolStripMenuItem
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents SettingsMenu As ToolStripMenuItem
    Friend WithEvents DataItem As ToolStripMenuItem
    Friend WithEvents ResetItem As ToolStripMenuItem
    Friend WithEvents OperationItem As ToolStripMenuItem
    Friend WithEvents StatusLabel As Label
    Friend WithEvents VersionUpButton As Button
    Friend WithEvents VersionLabel As Label
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents HelpItem As ToolStripMenuItem
End Class
