<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class cmenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cmenu))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MN100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN120 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN130 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN210 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN230 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN240 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MN250 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN310 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN320 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN400 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NM410 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LB5 = New System.Windows.Forms.Label()
        Me.CmdVUP = New System.Windows.Forms.Button()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(366, 35)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(169, 169)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("BIZ UDゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(32, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 27)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ほにまる"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(34, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Lastupdate 2023.12.14"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("BIZ UDゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(33, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "操り側システム"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN100, Me.MN200, Me.MN300, Me.MN400})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(547, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MN100
        '
        Me.MN100.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN110, Me.MN120, Me.MN130})
        Me.MN100.Name = "MN100"
        Me.MN100.Size = New System.Drawing.Size(62, 20)
        Me.MN100.Text = "プレイ(&A)"
        '
        'MN110
        '
        Me.MN110.Image = CType(resources.GetObject("MN110.Image"), System.Drawing.Image)
        Me.MN110.Name = "MN110"
        Me.MN110.Size = New System.Drawing.Size(180, 22)
        Me.MN110.Text = "操作(&A)"
        '
        'MN120
        '
        Me.MN120.Name = "MN120"
        Me.MN120.Size = New System.Drawing.Size(180, 22)
        Me.MN120.Text = "ファイル(&B)"
        '
        'MN130
        '
        Me.MN130.Image = CType(resources.GetObject("MN130.Image"), System.Drawing.Image)
        Me.MN130.Name = "MN130"
        Me.MN130.Size = New System.Drawing.Size(180, 22)
        Me.MN130.Text = "終了(&C)"
        '
        'MN200
        '
        Me.MN200.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN210, Me.MN220, Me.MN230, Me.MN240, Me.ToolStripSeparator1, Me.MN250})
        Me.MN200.Name = "MN200"
        Me.MN200.Size = New System.Drawing.Size(58, 20)
        Me.MN200.Text = "設定(B)"
        '
        'MN210
        '
        Me.MN210.Name = "MN210"
        Me.MN210.Size = New System.Drawing.Size(139, 22)
        Me.MN210.Text = "キャラ(&A)"
        '
        'MN220
        '
        Me.MN220.Name = "MN220"
        Me.MN220.Size = New System.Drawing.Size(139, 22)
        Me.MN220.Text = "漫符(&B)"
        '
        'MN230
        '
        Me.MN230.Name = "MN230"
        Me.MN230.Size = New System.Drawing.Size(139, 22)
        Me.MN230.Text = "トーク(&C)"
        '
        'MN240
        '
        Me.MN240.Name = "MN240"
        Me.MN240.Size = New System.Drawing.Size(139, 22)
        Me.MN240.Text = "顔文字(&D)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(136, 6)
        '
        'MN250
        '
        Me.MN250.Name = "MN250"
        Me.MN250.Size = New System.Drawing.Size(139, 22)
        Me.MN250.Text = "アップロード(&E)"
        '
        'MN300
        '
        Me.MN300.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN310, Me.MN320})
        Me.MN300.Name = "MN300"
        Me.MN300.Size = New System.Drawing.Size(58, 20)
        Me.MN300.Text = "環境(&C)"
        '
        'MN310
        '
        Me.MN310.Name = "MN310"
        Me.MN310.Size = New System.Drawing.Size(138, 22)
        Me.MN310.Text = "ＩＤ登録(&A)"
        '
        'MN320
        '
        Me.MN320.Name = "MN320"
        Me.MN320.Size = New System.Drawing.Size(138, 22)
        Me.MN320.Text = "初期化(&B)"
        '
        'MN400
        '
        Me.MN400.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NM410})
        Me.MN400.Name = "MN400"
        Me.MN400.Size = New System.Drawing.Size(65, 20)
        Me.MN400.Text = "ヘルプ(&H)"
        '
        'NM410
        '
        Me.NM410.Image = CType(resources.GetObject("NM410.Image"), System.Drawing.Image)
        Me.NM410.Name = "NM410"
        Me.NM410.Size = New System.Drawing.Size(120, 22)
        Me.NM410.Text = "ヘルプ(&H)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(34, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(285, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Copyright(c) Valrenex.LTD 1997-2023"
        '
        'LB5
        '
        Me.LB5.AutoSize = True
        Me.LB5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LB5.Location = New System.Drawing.Point(212, 175)
        Me.LB5.Name = "LB5"
        Me.LB5.Size = New System.Drawing.Size(63, 15)
        Me.LB5.TabIndex = 6
        Me.LB5.Text = "Ver1.08"
        Me.LB5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdVUP
        '
        Me.CmdVUP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdVUP.Location = New System.Drawing.Point(294, 173)
        Me.CmdVUP.Name = "CmdVUP"
        Me.CmdVUP.Size = New System.Drawing.Size(49, 22)
        Me.CmdVUP.TabIndex = 7
        Me.CmdVUP.Text = "VerUP"
        Me.CmdVUP.UseVisualStyleBackColor = False
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.ForeColor = System.Drawing.Color.Green
        Me.LB3.Location = New System.Drawing.Point(34, 125)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(239, 15)
        Me.LB3.TabIndex = 8
        Me.LB3.Text = ">>> 起動時ネットワーク接続処理中"
        Me.LB3.Visible = False
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'cmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(547, 216)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.CmdVUP)
        Me.Controls.Add(Me.LB5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "cmenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ほにまる(1号機)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents MN100 As ToolStripMenuItem
    Friend WithEvents MN110 As ToolStripMenuItem
    Friend WithEvents MN120 As ToolStripMenuItem
    Friend WithEvents MN130 As ToolStripMenuItem
    Friend WithEvents MN200 As ToolStripMenuItem
    Friend WithEvents MN210 As ToolStripMenuItem
    Friend WithEvents MN220 As ToolStripMenuItem
    Friend WithEvents MN230 As ToolStripMenuItem
    Friend WithEvents MN300 As ToolStripMenuItem
    Friend WithEvents MN310 As ToolStripMenuItem
    Friend WithEvents Label4 As Label
    Friend WithEvents MN320 As ToolStripMenuItem
    Friend WithEvents MN240 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents MN250 As ToolStripMenuItem
    Friend WithEvents LB5 As Label
    Friend WithEvents CmdVUP As Button
    Friend WithEvents LB3 As Label
    Friend WithEvents MN400 As ToolStripMenuItem
    Friend WithEvents NM410 As ToolStripMenuItem
    Friend WithEvents DirectorySearcher1 As DirectoryServices.DirectorySearcher
End Class
