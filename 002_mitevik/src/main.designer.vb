Partial Class main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.CmdUU = New System.Windows.Forms.Button()
        Me.CmdLL = New System.Windows.Forms.Button()
        Me.CmdDD = New System.Windows.Forms.Button()
        Me.CmdRR = New System.Windows.Forms.Button()
        Me.LBN1 = New System.Windows.Forms.Label()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LB99 = New System.Windows.Forms.Label()
        Me.LBST = New System.Windows.Forms.Label()
        Me.NiniTxt = New System.Windows.Forms.TextBox()
        Me.PIC15 = New System.Windows.Forms.PictureBox()
        Me.PIC14 = New System.Windows.Forms.PictureBox()
        Me.PIC13 = New System.Windows.Forms.PictureBox()
        Me.PIC12 = New System.Windows.Forms.PictureBox()
        Me.PIC11 = New System.Windows.Forms.PictureBox()
        Me.PIC10 = New System.Windows.Forms.PictureBox()
        Me.PIC9 = New System.Windows.Forms.PictureBox()
        Me.PIC8 = New System.Windows.Forms.PictureBox()
        Me.PIC7 = New System.Windows.Forms.PictureBox()
        Me.PIC6 = New System.Windows.Forms.PictureBox()
        Me.PIC5 = New System.Windows.Forms.PictureBox()
        Me.PIC4 = New System.Windows.Forms.PictureBox()
        Me.PIC3 = New System.Windows.Forms.PictureBox()
        Me.PIC2 = New System.Windows.Forms.PictureBox()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        Me.PIC0 = New System.Windows.Forms.PictureBox()
        Me.PXC0 = New System.Windows.Forms.PictureBox()
        Me.PXC15 = New System.Windows.Forms.PictureBox()
        Me.PXC14 = New System.Windows.Forms.PictureBox()
        Me.PXC13 = New System.Windows.Forms.PictureBox()
        Me.PXC12 = New System.Windows.Forms.PictureBox()
        Me.PXC11 = New System.Windows.Forms.PictureBox()
        Me.PXC10 = New System.Windows.Forms.PictureBox()
        Me.PXC9 = New System.Windows.Forms.PictureBox()
        Me.PXC8 = New System.Windows.Forms.PictureBox()
        Me.PXC7 = New System.Windows.Forms.PictureBox()
        Me.PXC6 = New System.Windows.Forms.PictureBox()
        Me.PXC5 = New System.Windows.Forms.PictureBox()
        Me.PXC4 = New System.Windows.Forms.PictureBox()
        Me.PXC3 = New System.Windows.Forms.PictureBox()
        Me.PXC2 = New System.Windows.Forms.PictureBox()
        Me.PXC1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PCX1 = New System.Windows.Forms.PictureBox()
        Me.CmdUR = New System.Windows.Forms.Button()
        Me.CmdUL = New System.Windows.Forms.Button()
        Me.CmdDL = New System.Windows.Forms.Button()
        Me.CmdDR = New System.Windows.Forms.Button()
        Me.LbInfo3 = New System.Windows.Forms.Label()
        Me.LBH1 = New System.Windows.Forms.Label()
        Me.LBH2 = New System.Windows.Forms.Label()
        Me.BT01 = New System.Windows.Forms.Button()
        Me.LBM1 = New System.Windows.Forms.Label()
        Me.TM1 = New System.Windows.Forms.Timer(Me.components)
        Me.LB10 = New System.Windows.Forms.Label()
        Me.CmdTf = New System.Windows.Forms.Button()
        Me.CmdKf = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.LBN2 = New System.Windows.Forms.Label()
        Me.LBN4 = New System.Windows.Forms.Label()
        Me.LBN3 = New System.Windows.Forms.Label()
        Me.LT0 = New System.Windows.Forms.Label()
        Me.LT1 = New System.Windows.Forms.Label()
        Me.LT3 = New System.Windows.Forms.Label()
        Me.LT2 = New System.Windows.Forms.Label()
        Me.LT7 = New System.Windows.Forms.Label()
        Me.LT6 = New System.Windows.Forms.Label()
        Me.LT5 = New System.Windows.Forms.Label()
        Me.LT4 = New System.Windows.Forms.Label()
        Me.LT15 = New System.Windows.Forms.Label()
        Me.LT14 = New System.Windows.Forms.Label()
        Me.LT13 = New System.Windows.Forms.Label()
        Me.LT12 = New System.Windows.Forms.Label()
        Me.LT11 = New System.Windows.Forms.Label()
        Me.LT10 = New System.Windows.Forms.Label()
        Me.LT9 = New System.Windows.Forms.Label()
        Me.LT8 = New System.Windows.Forms.Label()
        Me.LX15 = New System.Windows.Forms.Label()
        Me.LX14 = New System.Windows.Forms.Label()
        Me.LX13 = New System.Windows.Forms.Label()
        Me.LX12 = New System.Windows.Forms.Label()
        Me.LX11 = New System.Windows.Forms.Label()
        Me.LX10 = New System.Windows.Forms.Label()
        Me.LX9 = New System.Windows.Forms.Label()
        Me.LX8 = New System.Windows.Forms.Label()
        Me.LX7 = New System.Windows.Forms.Label()
        Me.LX6 = New System.Windows.Forms.Label()
        Me.LX5 = New System.Windows.Forms.Label()
        Me.LX4 = New System.Windows.Forms.Label()
        Me.LX3 = New System.Windows.Forms.Label()
        Me.LX2 = New System.Windows.Forms.Label()
        Me.LX1 = New System.Windows.Forms.Label()
        Me.LX0 = New System.Windows.Forms.Label()
        Me.LX31 = New System.Windows.Forms.Label()
        Me.LX30 = New System.Windows.Forms.Label()
        Me.LX29 = New System.Windows.Forms.Label()
        Me.LX28 = New System.Windows.Forms.Label()
        Me.LX27 = New System.Windows.Forms.Label()
        Me.LX26 = New System.Windows.Forms.Label()
        Me.LX25 = New System.Windows.Forms.Label()
        Me.LX24 = New System.Windows.Forms.Label()
        Me.LX23 = New System.Windows.Forms.Label()
        Me.LX22 = New System.Windows.Forms.Label()
        Me.LX21 = New System.Windows.Forms.Label()
        Me.LX20 = New System.Windows.Forms.Label()
        Me.LX19 = New System.Windows.Forms.Label()
        Me.LX18 = New System.Windows.Forms.Label()
        Me.LX17 = New System.Windows.Forms.Label()
        Me.LX16 = New System.Windows.Forms.Label()
        Me.CmdTalkSet = New System.Windows.Forms.Button()
        Me.CmdKaoSet = New System.Windows.Forms.Button()
        Me.CmdManSet = New System.Windows.Forms.Button()
        Me.CmdVB = New System.Windows.Forms.Button()
        Me.CmdVA = New System.Windows.Forms.Button()
        Me.LH1 = New System.Windows.Forms.Label()
        Me.BT02 = New System.Windows.Forms.Button()
        Me.TM2 = New System.Windows.Forms.Timer(Me.components)
        Me.TM3 = New System.Windows.Forms.Timer(Me.components)
        Me.BT03 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DmUP1 = New System.Windows.Forms.DomainUpDown()
        Me.TM4 = New System.Windows.Forms.Timer(Me.components)
        Me.TGLB1 = New System.Windows.Forms.Label()
        Me.PCX2 = New System.Windows.Forms.PictureBox()
        Me.LC0 = New System.Windows.Forms.Label()
        Me.LC1 = New System.Windows.Forms.Label()
        Me.LC2 = New System.Windows.Forms.Label()
        Me.LC3 = New System.Windows.Forms.Label()
        Me.LC4 = New System.Windows.Forms.Label()
        Me.LC5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OP3 = New System.Windows.Forms.RadioButton()
        Me.OP2 = New System.Windows.Forms.RadioButton()
        Me.OP1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OP9 = New System.Windows.Forms.RadioButton()
        Me.OP8 = New System.Windows.Forms.RadioButton()
        Me.OP7 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.OP6 = New System.Windows.Forms.RadioButton()
        Me.OP5 = New System.Windows.Forms.RadioButton()
        Me.OP4 = New System.Windows.Forms.RadioButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.BTX1 = New System.Windows.Forms.Button()
        Me.BTX2 = New System.Windows.Forms.Button()
        Me.BTX3 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.OX3 = New System.Windows.Forms.RadioButton()
        Me.OX2 = New System.Windows.Forms.RadioButton()
        Me.OX1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.OX6 = New System.Windows.Forms.RadioButton()
        Me.OX5 = New System.Windows.Forms.RadioButton()
        Me.OX4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.OX9 = New System.Windows.Forms.RadioButton()
        Me.OX8 = New System.Windows.Forms.RadioButton()
        Me.OX7 = New System.Windows.Forms.RadioButton()
        Me.BT04 = New System.Windows.Forms.Button()
        Me.BTX4 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PIC15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PXC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdUU
        '
        Me.CmdUU.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUU.Location = New System.Drawing.Point(327, 391)
        Me.CmdUU.Name = "CmdUU"
        Me.CmdUU.Size = New System.Drawing.Size(38, 33)
        Me.CmdUU.TabIndex = 5
        Me.CmdUU.Text = "↑"
        Me.ToolTip1.SetToolTip(Me.CmdUU, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdUU.UseVisualStyleBackColor = True
        '
        'CmdLL
        '
        Me.CmdLL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdLL.Location = New System.Drawing.Point(283, 429)
        Me.CmdLL.Name = "CmdLL"
        Me.CmdLL.Size = New System.Drawing.Size(38, 33)
        Me.CmdLL.TabIndex = 6
        Me.CmdLL.Text = "←"
        Me.ToolTip1.SetToolTip(Me.CmdLL, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdLL.UseVisualStyleBackColor = True
        '
        'CmdDD
        '
        Me.CmdDD.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDD.Location = New System.Drawing.Point(327, 468)
        Me.CmdDD.Name = "CmdDD"
        Me.CmdDD.Size = New System.Drawing.Size(38, 33)
        Me.CmdDD.TabIndex = 7
        Me.CmdDD.Text = "↓"
        Me.ToolTip1.SetToolTip(Me.CmdDD, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdDD.UseVisualStyleBackColor = True
        '
        'CmdRR
        '
        Me.CmdRR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdRR.Location = New System.Drawing.Point(371, 430)
        Me.CmdRR.Name = "CmdRR"
        Me.CmdRR.Size = New System.Drawing.Size(38, 33)
        Me.CmdRR.TabIndex = 8
        Me.CmdRR.Text = "→"
        Me.ToolTip1.SetToolTip(Me.CmdRR, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdRR.UseVisualStyleBackColor = True
        '
        'LBN1
        '
        Me.LBN1.BackColor = System.Drawing.SystemColors.Control
        Me.LBN1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBN1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBN1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBN1.Location = New System.Drawing.Point(14, 394)
        Me.LBN1.Name = "LBN1"
        Me.LBN1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBN1.Size = New System.Drawing.Size(88, 16)
        Me.LBN1.TabIndex = 77
        Me.LBN1.Text = "**"
        Me.LBN1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.Location = New System.Drawing.Point(686, 11)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(75, 15)
        Me.LB3.TabIndex = 80
        Me.LB3.Text = "キャラ変"
        '
        'LB99
        '
        Me.LB99.AutoSize = True
        Me.LB99.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB99.Location = New System.Drawing.Point(1066, 620)
        Me.LB99.Name = "LB99"
        Me.LB99.Size = New System.Drawing.Size(65, 12)
        Me.LB99.TabIndex = 81
        Me.LB99.Text = "ステータス"
        '
        'LBST
        '
        Me.LBST.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBST.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBST.Location = New System.Drawing.Point(1144, 619)
        Me.LBST.Name = "LBST"
        Me.LBST.Size = New System.Drawing.Size(189, 17)
        Me.LBST.TabIndex = 82
        Me.LBST.Text = "移動"
        '
        'NiniTxt
        '
        Me.NiniTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NiniTxt.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NiniTxt.Location = New System.Drawing.Point(797, 608)
        Me.NiniTxt.Name = "NiniTxt"
        Me.NiniTxt.Size = New System.Drawing.Size(160, 22)
        Me.NiniTxt.TabIndex = 85
        '
        'PIC15
        '
        Me.PIC15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC15.Location = New System.Drawing.Point(746, 425)
        Me.PIC15.Name = "PIC15"
        Me.PIC15.Size = New System.Drawing.Size(50, 50)
        Me.PIC15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC15.TabIndex = 101
        Me.PIC15.TabStop = False
        '
        'PIC14
        '
        Me.PIC14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC14.Location = New System.Drawing.Point(745, 368)
        Me.PIC14.Name = "PIC14"
        Me.PIC14.Size = New System.Drawing.Size(50, 50)
        Me.PIC14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC14.TabIndex = 100
        Me.PIC14.TabStop = False
        '
        'PIC13
        '
        Me.PIC13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC13.Location = New System.Drawing.Point(745, 312)
        Me.PIC13.Name = "PIC13"
        Me.PIC13.Size = New System.Drawing.Size(50, 50)
        Me.PIC13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC13.TabIndex = 99
        Me.PIC13.TabStop = False
        '
        'PIC12
        '
        Me.PIC12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC12.Location = New System.Drawing.Point(744, 256)
        Me.PIC12.Name = "PIC12"
        Me.PIC12.Size = New System.Drawing.Size(50, 50)
        Me.PIC12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC12.TabIndex = 98
        Me.PIC12.TabStop = False
        '
        'PIC11
        '
        Me.PIC11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC11.Location = New System.Drawing.Point(745, 200)
        Me.PIC11.Name = "PIC11"
        Me.PIC11.Size = New System.Drawing.Size(50, 50)
        Me.PIC11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC11.TabIndex = 97
        Me.PIC11.TabStop = False
        '
        'PIC10
        '
        Me.PIC10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC10.Location = New System.Drawing.Point(745, 144)
        Me.PIC10.Name = "PIC10"
        Me.PIC10.Size = New System.Drawing.Size(50, 50)
        Me.PIC10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC10.TabIndex = 96
        Me.PIC10.TabStop = False
        '
        'PIC9
        '
        Me.PIC9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC9.Location = New System.Drawing.Point(744, 89)
        Me.PIC9.Name = "PIC9"
        Me.PIC9.Size = New System.Drawing.Size(50, 50)
        Me.PIC9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC9.TabIndex = 95
        Me.PIC9.TabStop = False
        '
        'PIC8
        '
        Me.PIC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC8.Location = New System.Drawing.Point(744, 33)
        Me.PIC8.Name = "PIC8"
        Me.PIC8.Size = New System.Drawing.Size(50, 50)
        Me.PIC8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC8.TabIndex = 94
        Me.PIC8.TabStop = False
        '
        'PIC7
        '
        Me.PIC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC7.Location = New System.Drawing.Point(689, 425)
        Me.PIC7.Name = "PIC7"
        Me.PIC7.Size = New System.Drawing.Size(50, 50)
        Me.PIC7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC7.TabIndex = 93
        Me.PIC7.TabStop = False
        '
        'PIC6
        '
        Me.PIC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC6.Location = New System.Drawing.Point(689, 369)
        Me.PIC6.Name = "PIC6"
        Me.PIC6.Size = New System.Drawing.Size(50, 50)
        Me.PIC6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC6.TabIndex = 92
        Me.PIC6.TabStop = False
        '
        'PIC5
        '
        Me.PIC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC5.Location = New System.Drawing.Point(689, 312)
        Me.PIC5.Name = "PIC5"
        Me.PIC5.Size = New System.Drawing.Size(50, 50)
        Me.PIC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC5.TabIndex = 91
        Me.PIC5.TabStop = False
        '
        'PIC4
        '
        Me.PIC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC4.Location = New System.Drawing.Point(689, 256)
        Me.PIC4.Name = "PIC4"
        Me.PIC4.Size = New System.Drawing.Size(50, 50)
        Me.PIC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC4.TabIndex = 90
        Me.PIC4.TabStop = False
        '
        'PIC3
        '
        Me.PIC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC3.Location = New System.Drawing.Point(689, 200)
        Me.PIC3.Name = "PIC3"
        Me.PIC3.Size = New System.Drawing.Size(50, 50)
        Me.PIC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC3.TabIndex = 89
        Me.PIC3.TabStop = False
        '
        'PIC2
        '
        Me.PIC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC2.Location = New System.Drawing.Point(689, 144)
        Me.PIC2.Name = "PIC2"
        Me.PIC2.Size = New System.Drawing.Size(50, 50)
        Me.PIC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC2.TabIndex = 88
        Me.PIC2.TabStop = False
        '
        'PIC1
        '
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC1.Location = New System.Drawing.Point(689, 89)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(50, 50)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC1.TabIndex = 87
        Me.PIC1.TabStop = False
        '
        'PIC0
        '
        Me.PIC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC0.Location = New System.Drawing.Point(689, 33)
        Me.PIC0.Name = "PIC0"
        Me.PIC0.Size = New System.Drawing.Size(50, 50)
        Me.PIC0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC0.TabIndex = 86
        Me.PIC0.TabStop = False
        '
        'PXC0
        '
        Me.PXC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC0.Location = New System.Drawing.Point(802, 33)
        Me.PXC0.Name = "PXC0"
        Me.PXC0.Size = New System.Drawing.Size(50, 50)
        Me.PXC0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC0.TabIndex = 119
        Me.PXC0.TabStop = False
        '
        'PXC15
        '
        Me.PXC15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC15.Location = New System.Drawing.Point(858, 425)
        Me.PXC15.Name = "PXC15"
        Me.PXC15.Size = New System.Drawing.Size(50, 50)
        Me.PXC15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC15.TabIndex = 118
        Me.PXC15.TabStop = False
        '
        'PXC14
        '
        Me.PXC14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC14.Location = New System.Drawing.Point(858, 368)
        Me.PXC14.Name = "PXC14"
        Me.PXC14.Size = New System.Drawing.Size(50, 50)
        Me.PXC14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC14.TabIndex = 117
        Me.PXC14.TabStop = False
        '
        'PXC13
        '
        Me.PXC13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC13.Location = New System.Drawing.Point(858, 312)
        Me.PXC13.Name = "PXC13"
        Me.PXC13.Size = New System.Drawing.Size(50, 50)
        Me.PXC13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC13.TabIndex = 116
        Me.PXC13.TabStop = False
        '
        'PXC12
        '
        Me.PXC12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC12.Location = New System.Drawing.Point(858, 256)
        Me.PXC12.Name = "PXC12"
        Me.PXC12.Size = New System.Drawing.Size(50, 50)
        Me.PXC12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC12.TabIndex = 115
        Me.PXC12.TabStop = False
        '
        'PXC11
        '
        Me.PXC11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC11.Location = New System.Drawing.Point(858, 200)
        Me.PXC11.Name = "PXC11"
        Me.PXC11.Size = New System.Drawing.Size(50, 50)
        Me.PXC11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC11.TabIndex = 114
        Me.PXC11.TabStop = False
        '
        'PXC10
        '
        Me.PXC10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC10.Location = New System.Drawing.Point(858, 145)
        Me.PXC10.Name = "PXC10"
        Me.PXC10.Size = New System.Drawing.Size(50, 50)
        Me.PXC10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC10.TabIndex = 113
        Me.PXC10.TabStop = False
        '
        'PXC9
        '
        Me.PXC9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC9.Location = New System.Drawing.Point(858, 89)
        Me.PXC9.Name = "PXC9"
        Me.PXC9.Size = New System.Drawing.Size(50, 50)
        Me.PXC9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC9.TabIndex = 112
        Me.PXC9.TabStop = False
        '
        'PXC8
        '
        Me.PXC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC8.Location = New System.Drawing.Point(858, 33)
        Me.PXC8.Name = "PXC8"
        Me.PXC8.Size = New System.Drawing.Size(50, 50)
        Me.PXC8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC8.TabIndex = 111
        Me.PXC8.TabStop = False
        '
        'PXC7
        '
        Me.PXC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC7.Location = New System.Drawing.Point(802, 425)
        Me.PXC7.Name = "PXC7"
        Me.PXC7.Size = New System.Drawing.Size(50, 50)
        Me.PXC7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC7.TabIndex = 110
        Me.PXC7.TabStop = False
        '
        'PXC6
        '
        Me.PXC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC6.Location = New System.Drawing.Point(802, 370)
        Me.PXC6.Name = "PXC6"
        Me.PXC6.Size = New System.Drawing.Size(50, 50)
        Me.PXC6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC6.TabIndex = 109
        Me.PXC6.TabStop = False
        '
        'PXC5
        '
        Me.PXC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC5.Location = New System.Drawing.Point(802, 312)
        Me.PXC5.Name = "PXC5"
        Me.PXC5.Size = New System.Drawing.Size(50, 50)
        Me.PXC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC5.TabIndex = 108
        Me.PXC5.TabStop = False
        '
        'PXC4
        '
        Me.PXC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC4.Location = New System.Drawing.Point(802, 256)
        Me.PXC4.Name = "PXC4"
        Me.PXC4.Size = New System.Drawing.Size(50, 50)
        Me.PXC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC4.TabIndex = 107
        Me.PXC4.TabStop = False
        '
        'PXC3
        '
        Me.PXC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC3.Location = New System.Drawing.Point(802, 200)
        Me.PXC3.Name = "PXC3"
        Me.PXC3.Size = New System.Drawing.Size(50, 50)
        Me.PXC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC3.TabIndex = 106
        Me.PXC3.TabStop = False
        '
        'PXC2
        '
        Me.PXC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC2.Location = New System.Drawing.Point(802, 145)
        Me.PXC2.Name = "PXC2"
        Me.PXC2.Size = New System.Drawing.Size(50, 50)
        Me.PXC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC2.TabIndex = 105
        Me.PXC2.TabStop = False
        '
        'PXC1
        '
        Me.PXC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC1.Location = New System.Drawing.Point(802, 89)
        Me.PXC1.Name = "PXC1"
        Me.PXC1.Size = New System.Drawing.Size(50, 50)
        Me.PXC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC1.TabIndex = 104
        Me.PXC1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(916, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "トーク"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(1085, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "顔文字"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(799, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 154
        Me.Label5.Text = "漫符"
        '
        'PCX1
        '
        Me.PCX1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCX1.Location = New System.Drawing.Point(16, 15)
        Me.PCX1.Name = "PCX1"
        Me.PCX1.Size = New System.Drawing.Size(180, 180)
        Me.PCX1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PCX1.TabIndex = 172
        Me.PCX1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PCX1, "ドラッグで移動 : マウスホイールで拡大縮小")
        '
        'CmdUR
        '
        Me.CmdUR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUR.Location = New System.Drawing.Point(371, 391)
        Me.CmdUR.Name = "CmdUR"
        Me.CmdUR.Size = New System.Drawing.Size(38, 33)
        Me.CmdUR.TabIndex = 173
        Me.CmdUR.Text = "↗"
        Me.ToolTip1.SetToolTip(Me.CmdUR, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdUR.UseVisualStyleBackColor = True
        '
        'CmdUL
        '
        Me.CmdUL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUL.Location = New System.Drawing.Point(283, 391)
        Me.CmdUL.Name = "CmdUL"
        Me.CmdUL.Size = New System.Drawing.Size(38, 33)
        Me.CmdUL.TabIndex = 174
        Me.CmdUL.Text = "↖"
        Me.ToolTip1.SetToolTip(Me.CmdUL, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdUL.UseVisualStyleBackColor = True
        '
        'CmdDL
        '
        Me.CmdDL.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDL.Location = New System.Drawing.Point(283, 468)
        Me.CmdDL.Name = "CmdDL"
        Me.CmdDL.Size = New System.Drawing.Size(38, 33)
        Me.CmdDL.TabIndex = 175
        Me.CmdDL.Text = "↙"
        Me.ToolTip1.SetToolTip(Me.CmdDL, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdDL.UseVisualStyleBackColor = True
        '
        'CmdDR
        '
        Me.CmdDR.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDR.Location = New System.Drawing.Point(371, 468)
        Me.CmdDR.Name = "CmdDR"
        Me.CmdDR.Size = New System.Drawing.Size(38, 33)
        Me.CmdDR.TabIndex = 176
        Me.CmdDR.Text = "↘"
        Me.ToolTip1.SetToolTip(Me.CmdDR, "左クリック:15DOT / 右クリック:1DOT")
        Me.CmdDR.UseVisualStyleBackColor = True
        '
        'LbInfo3
        '
        Me.LbInfo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbInfo3.Location = New System.Drawing.Point(14, 474)
        Me.LbInfo3.Name = "LbInfo3"
        Me.LbInfo3.Size = New System.Drawing.Size(88, 16)
        Me.LbInfo3.TabIndex = 179
        Me.LbInfo3.Text = "倍率 ×1"
        Me.LbInfo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBH1
        '
        Me.LBH1.AutoSize = True
        Me.LBH1.BackColor = System.Drawing.Color.Transparent
        Me.LBH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBH1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBH1.Location = New System.Drawing.Point(314, 201)
        Me.LBH1.Name = "LBH1"
        Me.LBH1.Size = New System.Drawing.Size(45, 17)
        Me.LBH1.TabIndex = 180
        Me.LBH1.Text = "トーク"
        Me.ToolTip1.SetToolTip(Me.LBH1, "ドラッグで移動 : マウスホイールで拡大縮小")
        '
        'LBH2
        '
        Me.LBH2.AutoSize = True
        Me.LBH2.BackColor = System.Drawing.Color.Transparent
        Me.LBH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBH2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBH2.Location = New System.Drawing.Point(314, 257)
        Me.LBH2.Name = "LBH2"
        Me.LBH2.Size = New System.Drawing.Size(57, 17)
        Me.LBH2.TabIndex = 181
        Me.LBH2.Text = "顔文字"
        Me.ToolTip1.SetToolTip(Me.LBH2, "ドラッグで移動 : マウスホイールで拡大縮小")
        '
        'BT01
        '
        Me.BT01.Location = New System.Drawing.Point(1240, 568)
        Me.BT01.Name = "BT01"
        Me.BT01.Size = New System.Drawing.Size(90, 21)
        Me.BT01.TabIndex = 183
        Me.BT01.Text = "操られ側情報"
        Me.BT01.UseVisualStyleBackColor = True
        '
        'LBM1
        '
        Me.LBM1.AutoSize = True
        Me.LBM1.Location = New System.Drawing.Point(346, 560)
        Me.LBM1.Name = "LBM1"
        Me.LBM1.Size = New System.Drawing.Size(113, 12)
        Me.LBM1.TabIndex = 184
        Me.LBM1.Text = "LBM1(TKM移動座標)"
        Me.LBM1.Visible = False
        '
        'TM1
        '
        '
        'LB10
        '
        Me.LB10.BackColor = System.Drawing.Color.LightBlue
        Me.LB10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB10.Location = New System.Drawing.Point(11, 616)
        Me.LB10.Name = "LB10"
        Me.LB10.Size = New System.Drawing.Size(88, 16)
        Me.LB10.TabIndex = 185
        Me.LB10.Text = "通信 IDLE"
        Me.LB10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdTf
        '
        Me.CmdTf.Location = New System.Drawing.Point(980, 11)
        Me.CmdTf.Name = "CmdTf"
        Me.CmdTf.Size = New System.Drawing.Size(44, 21)
        Me.CmdTf.TabIndex = 187
        Me.CmdTf.Text = "FONT"
        Me.CmdTf.UseVisualStyleBackColor = True
        '
        'CmdKf
        '
        Me.CmdKf.Location = New System.Drawing.Point(1149, 10)
        Me.CmdKf.Name = "CmdKf"
        Me.CmdKf.Size = New System.Drawing.Size(44, 21)
        Me.CmdKf.TabIndex = 189
        Me.CmdKf.Text = "FONT"
        Me.CmdKf.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(691, 610)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "任意トーク"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.BackColor = System.Drawing.Color.Transparent
        Me.L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L1.Location = New System.Drawing.Point(455, 9)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(56, 17)
        Me.L1.TabIndex = 191
        Me.L1.Text = "トークC"
        Me.L1.Visible = False
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.BackColor = System.Drawing.Color.Transparent
        Me.L2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L2.Location = New System.Drawing.Point(455, 34)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(68, 17)
        Me.L2.TabIndex = 192
        Me.L2.Text = "顔文字C"
        Me.L2.Visible = False
        '
        'LBN2
        '
        Me.LBN2.BackColor = System.Drawing.SystemColors.Control
        Me.LBN2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBN2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBN2.Location = New System.Drawing.Point(14, 414)
        Me.LBN2.Name = "LBN2"
        Me.LBN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBN2.Size = New System.Drawing.Size(88, 16)
        Me.LBN2.TabIndex = 193
        Me.LBN2.Text = "**"
        Me.LBN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBN4
        '
        Me.LBN4.BackColor = System.Drawing.SystemColors.Control
        Me.LBN4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBN4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBN4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBN4.Location = New System.Drawing.Point(13, 454)
        Me.LBN4.Name = "LBN4"
        Me.LBN4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBN4.Size = New System.Drawing.Size(88, 16)
        Me.LBN4.TabIndex = 195
        Me.LBN4.Text = "**"
        Me.LBN4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBN3
        '
        Me.LBN3.BackColor = System.Drawing.SystemColors.Control
        Me.LBN3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBN3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBN3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBN3.Location = New System.Drawing.Point(13, 434)
        Me.LBN3.Name = "LBN3"
        Me.LBN3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBN3.Size = New System.Drawing.Size(88, 16)
        Me.LBN3.TabIndex = 194
        Me.LBN3.Text = "**"
        Me.LBN3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LT0
        '
        Me.LT0.BackColor = System.Drawing.Color.White
        Me.LT0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT0.Location = New System.Drawing.Point(919, 33)
        Me.LT0.Name = "LT0"
        Me.LT0.Size = New System.Drawing.Size(160, 22)
        Me.LT0.TabIndex = 196
        Me.LT0.Text = "LT0"
        '
        'LT1
        '
        Me.LT1.BackColor = System.Drawing.Color.White
        Me.LT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT1.Location = New System.Drawing.Point(919, 61)
        Me.LT1.Name = "LT1"
        Me.LT1.Size = New System.Drawing.Size(160, 22)
        Me.LT1.TabIndex = 197
        Me.LT1.Text = "LT1"
        '
        'LT3
        '
        Me.LT3.BackColor = System.Drawing.Color.White
        Me.LT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT3.Location = New System.Drawing.Point(919, 117)
        Me.LT3.Name = "LT3"
        Me.LT3.Size = New System.Drawing.Size(160, 22)
        Me.LT3.TabIndex = 199
        Me.LT3.Text = "LT3"
        '
        'LT2
        '
        Me.LT2.BackColor = System.Drawing.Color.White
        Me.LT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT2.Location = New System.Drawing.Point(919, 89)
        Me.LT2.Name = "LT2"
        Me.LT2.Size = New System.Drawing.Size(160, 22)
        Me.LT2.TabIndex = 198
        Me.LT2.Text = "LT2"
        '
        'LT7
        '
        Me.LT7.BackColor = System.Drawing.Color.White
        Me.LT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT7.Location = New System.Drawing.Point(919, 229)
        Me.LT7.Name = "LT7"
        Me.LT7.Size = New System.Drawing.Size(160, 22)
        Me.LT7.TabIndex = 203
        Me.LT7.Text = "LT7"
        '
        'LT6
        '
        Me.LT6.BackColor = System.Drawing.Color.White
        Me.LT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT6.Location = New System.Drawing.Point(919, 201)
        Me.LT6.Name = "LT6"
        Me.LT6.Size = New System.Drawing.Size(160, 22)
        Me.LT6.TabIndex = 202
        Me.LT6.Text = "LT6"
        '
        'LT5
        '
        Me.LT5.BackColor = System.Drawing.Color.White
        Me.LT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT5.Location = New System.Drawing.Point(919, 173)
        Me.LT5.Name = "LT5"
        Me.LT5.Size = New System.Drawing.Size(160, 22)
        Me.LT5.TabIndex = 201
        Me.LT5.Text = "LT5"
        '
        'LT4
        '
        Me.LT4.BackColor = System.Drawing.Color.White
        Me.LT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT4.Location = New System.Drawing.Point(919, 145)
        Me.LT4.Name = "LT4"
        Me.LT4.Size = New System.Drawing.Size(160, 22)
        Me.LT4.TabIndex = 200
        Me.LT4.Text = "LT4"
        '
        'LT15
        '
        Me.LT15.BackColor = System.Drawing.Color.White
        Me.LT15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT15.Location = New System.Drawing.Point(919, 453)
        Me.LT15.Name = "LT15"
        Me.LT15.Size = New System.Drawing.Size(160, 22)
        Me.LT15.TabIndex = 211
        Me.LT15.Text = "LT15"
        '
        'LT14
        '
        Me.LT14.BackColor = System.Drawing.Color.White
        Me.LT14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT14.Location = New System.Drawing.Point(919, 425)
        Me.LT14.Name = "LT14"
        Me.LT14.Size = New System.Drawing.Size(160, 22)
        Me.LT14.TabIndex = 210
        Me.LT14.Text = "LT14"
        '
        'LT13
        '
        Me.LT13.BackColor = System.Drawing.Color.White
        Me.LT13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT13.Location = New System.Drawing.Point(919, 397)
        Me.LT13.Name = "LT13"
        Me.LT13.Size = New System.Drawing.Size(160, 22)
        Me.LT13.TabIndex = 209
        Me.LT13.Text = "LT13"
        '
        'LT12
        '
        Me.LT12.BackColor = System.Drawing.Color.White
        Me.LT12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT12.Location = New System.Drawing.Point(919, 369)
        Me.LT12.Name = "LT12"
        Me.LT12.Size = New System.Drawing.Size(160, 22)
        Me.LT12.TabIndex = 208
        Me.LT12.Text = "LT12"
        '
        'LT11
        '
        Me.LT11.BackColor = System.Drawing.Color.White
        Me.LT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT11.Location = New System.Drawing.Point(919, 341)
        Me.LT11.Name = "LT11"
        Me.LT11.Size = New System.Drawing.Size(160, 22)
        Me.LT11.TabIndex = 207
        Me.LT11.Text = "LT11"
        '
        'LT10
        '
        Me.LT10.BackColor = System.Drawing.Color.White
        Me.LT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT10.Location = New System.Drawing.Point(919, 313)
        Me.LT10.Name = "LT10"
        Me.LT10.Size = New System.Drawing.Size(160, 22)
        Me.LT10.TabIndex = 206
        Me.LT10.Text = "LT10"
        '
        'LT9
        '
        Me.LT9.BackColor = System.Drawing.Color.White
        Me.LT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT9.Location = New System.Drawing.Point(919, 285)
        Me.LT9.Name = "LT9"
        Me.LT9.Size = New System.Drawing.Size(160, 22)
        Me.LT9.TabIndex = 205
        Me.LT9.Text = "LT9"
        '
        'LT8
        '
        Me.LT8.BackColor = System.Drawing.Color.White
        Me.LT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LT8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LT8.Location = New System.Drawing.Point(919, 257)
        Me.LT8.Name = "LT8"
        Me.LT8.Size = New System.Drawing.Size(160, 22)
        Me.LT8.TabIndex = 204
        Me.LT8.Text = "LT8"
        '
        'LX15
        '
        Me.LX15.BackColor = System.Drawing.Color.White
        Me.LX15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX15.Location = New System.Drawing.Point(1087, 453)
        Me.LX15.Name = "LX15"
        Me.LX15.Size = New System.Drawing.Size(120, 22)
        Me.LX15.TabIndex = 227
        Me.LX15.Text = "LX15"
        '
        'LX14
        '
        Me.LX14.BackColor = System.Drawing.Color.White
        Me.LX14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX14.Location = New System.Drawing.Point(1087, 425)
        Me.LX14.Name = "LX14"
        Me.LX14.Size = New System.Drawing.Size(120, 22)
        Me.LX14.TabIndex = 226
        Me.LX14.Text = "LX14"
        '
        'LX13
        '
        Me.LX13.BackColor = System.Drawing.Color.White
        Me.LX13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX13.Location = New System.Drawing.Point(1087, 397)
        Me.LX13.Name = "LX13"
        Me.LX13.Size = New System.Drawing.Size(120, 22)
        Me.LX13.TabIndex = 225
        Me.LX13.Text = "LX13"
        '
        'LX12
        '
        Me.LX12.BackColor = System.Drawing.Color.White
        Me.LX12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX12.Location = New System.Drawing.Point(1087, 369)
        Me.LX12.Name = "LX12"
        Me.LX12.Size = New System.Drawing.Size(120, 22)
        Me.LX12.TabIndex = 224
        Me.LX12.Text = "LX12"
        '
        'LX11
        '
        Me.LX11.BackColor = System.Drawing.Color.White
        Me.LX11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX11.Location = New System.Drawing.Point(1087, 341)
        Me.LX11.Name = "LX11"
        Me.LX11.Size = New System.Drawing.Size(120, 22)
        Me.LX11.TabIndex = 223
        Me.LX11.Text = "LX11"
        '
        'LX10
        '
        Me.LX10.BackColor = System.Drawing.Color.White
        Me.LX10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX10.Location = New System.Drawing.Point(1087, 313)
        Me.LX10.Name = "LX10"
        Me.LX10.Size = New System.Drawing.Size(120, 22)
        Me.LX10.TabIndex = 222
        Me.LX10.Text = "LX10"
        '
        'LX9
        '
        Me.LX9.BackColor = System.Drawing.Color.White
        Me.LX9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX9.Location = New System.Drawing.Point(1087, 285)
        Me.LX9.Name = "LX9"
        Me.LX9.Size = New System.Drawing.Size(120, 22)
        Me.LX9.TabIndex = 221
        Me.LX9.Text = "LX9"
        '
        'LX8
        '
        Me.LX8.BackColor = System.Drawing.Color.White
        Me.LX8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX8.Location = New System.Drawing.Point(1087, 257)
        Me.LX8.Name = "LX8"
        Me.LX8.Size = New System.Drawing.Size(120, 22)
        Me.LX8.TabIndex = 220
        Me.LX8.Text = "LX8"
        '
        'LX7
        '
        Me.LX7.BackColor = System.Drawing.Color.White
        Me.LX7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX7.Location = New System.Drawing.Point(1087, 229)
        Me.LX7.Name = "LX7"
        Me.LX7.Size = New System.Drawing.Size(120, 22)
        Me.LX7.TabIndex = 219
        Me.LX7.Text = "LX7"
        '
        'LX6
        '
        Me.LX6.BackColor = System.Drawing.Color.White
        Me.LX6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX6.Location = New System.Drawing.Point(1087, 201)
        Me.LX6.Name = "LX6"
        Me.LX6.Size = New System.Drawing.Size(120, 22)
        Me.LX6.TabIndex = 218
        Me.LX6.Text = "LX6"
        '
        'LX5
        '
        Me.LX5.BackColor = System.Drawing.Color.White
        Me.LX5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX5.Location = New System.Drawing.Point(1087, 173)
        Me.LX5.Name = "LX5"
        Me.LX5.Size = New System.Drawing.Size(120, 22)
        Me.LX5.TabIndex = 217
        Me.LX5.Text = "LX5"
        '
        'LX4
        '
        Me.LX4.BackColor = System.Drawing.Color.White
        Me.LX4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX4.Location = New System.Drawing.Point(1087, 145)
        Me.LX4.Name = "LX4"
        Me.LX4.Size = New System.Drawing.Size(120, 22)
        Me.LX4.TabIndex = 216
        Me.LX4.Text = "LX4"
        '
        'LX3
        '
        Me.LX3.BackColor = System.Drawing.Color.White
        Me.LX3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX3.Location = New System.Drawing.Point(1087, 117)
        Me.LX3.Name = "LX3"
        Me.LX3.Size = New System.Drawing.Size(120, 22)
        Me.LX3.TabIndex = 215
        Me.LX3.Text = "LX3"
        '
        'LX2
        '
        Me.LX2.BackColor = System.Drawing.Color.White
        Me.LX2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX2.Location = New System.Drawing.Point(1087, 89)
        Me.LX2.Name = "LX2"
        Me.LX2.Size = New System.Drawing.Size(120, 22)
        Me.LX2.TabIndex = 214
        Me.LX2.Text = "LX2"
        '
        'LX1
        '
        Me.LX1.BackColor = System.Drawing.Color.White
        Me.LX1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX1.Location = New System.Drawing.Point(1087, 61)
        Me.LX1.Name = "LX1"
        Me.LX1.Size = New System.Drawing.Size(120, 22)
        Me.LX1.TabIndex = 213
        Me.LX1.Text = "LX1"
        '
        'LX0
        '
        Me.LX0.BackColor = System.Drawing.Color.White
        Me.LX0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX0.Location = New System.Drawing.Point(1087, 33)
        Me.LX0.Name = "LX0"
        Me.LX0.Size = New System.Drawing.Size(120, 22)
        Me.LX0.TabIndex = 212
        Me.LX0.Text = "LX0"
        '
        'LX31
        '
        Me.LX31.BackColor = System.Drawing.Color.White
        Me.LX31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX31.Location = New System.Drawing.Point(1213, 453)
        Me.LX31.Name = "LX31"
        Me.LX31.Size = New System.Drawing.Size(120, 22)
        Me.LX31.TabIndex = 243
        Me.LX31.Text = "LX31"
        '
        'LX30
        '
        Me.LX30.BackColor = System.Drawing.Color.White
        Me.LX30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX30.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX30.Location = New System.Drawing.Point(1213, 425)
        Me.LX30.Name = "LX30"
        Me.LX30.Size = New System.Drawing.Size(120, 22)
        Me.LX30.TabIndex = 242
        Me.LX30.Text = "LX30"
        '
        'LX29
        '
        Me.LX29.BackColor = System.Drawing.Color.White
        Me.LX29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX29.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX29.Location = New System.Drawing.Point(1213, 397)
        Me.LX29.Name = "LX29"
        Me.LX29.Size = New System.Drawing.Size(120, 22)
        Me.LX29.TabIndex = 241
        Me.LX29.Text = "LX29"
        '
        'LX28
        '
        Me.LX28.BackColor = System.Drawing.Color.White
        Me.LX28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX28.Location = New System.Drawing.Point(1213, 369)
        Me.LX28.Name = "LX28"
        Me.LX28.Size = New System.Drawing.Size(120, 22)
        Me.LX28.TabIndex = 240
        Me.LX28.Text = "LX28"
        '
        'LX27
        '
        Me.LX27.BackColor = System.Drawing.Color.White
        Me.LX27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX27.Location = New System.Drawing.Point(1213, 341)
        Me.LX27.Name = "LX27"
        Me.LX27.Size = New System.Drawing.Size(120, 22)
        Me.LX27.TabIndex = 239
        Me.LX27.Text = "LX27"
        '
        'LX26
        '
        Me.LX26.BackColor = System.Drawing.Color.White
        Me.LX26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX26.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX26.Location = New System.Drawing.Point(1213, 313)
        Me.LX26.Name = "LX26"
        Me.LX26.Size = New System.Drawing.Size(120, 22)
        Me.LX26.TabIndex = 238
        Me.LX26.Text = "LX26"
        '
        'LX25
        '
        Me.LX25.BackColor = System.Drawing.Color.White
        Me.LX25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX25.Location = New System.Drawing.Point(1213, 285)
        Me.LX25.Name = "LX25"
        Me.LX25.Size = New System.Drawing.Size(120, 22)
        Me.LX25.TabIndex = 237
        Me.LX25.Text = "LX25"
        '
        'LX24
        '
        Me.LX24.BackColor = System.Drawing.Color.White
        Me.LX24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX24.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX24.Location = New System.Drawing.Point(1213, 257)
        Me.LX24.Name = "LX24"
        Me.LX24.Size = New System.Drawing.Size(120, 22)
        Me.LX24.TabIndex = 236
        Me.LX24.Text = "LX24"
        '
        'LX23
        '
        Me.LX23.BackColor = System.Drawing.Color.White
        Me.LX23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX23.Location = New System.Drawing.Point(1213, 229)
        Me.LX23.Name = "LX23"
        Me.LX23.Size = New System.Drawing.Size(120, 22)
        Me.LX23.TabIndex = 235
        Me.LX23.Text = "LX23"
        '
        'LX22
        '
        Me.LX22.BackColor = System.Drawing.Color.White
        Me.LX22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX22.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX22.Location = New System.Drawing.Point(1213, 201)
        Me.LX22.Name = "LX22"
        Me.LX22.Size = New System.Drawing.Size(120, 22)
        Me.LX22.TabIndex = 234
        Me.LX22.Text = "LX22"
        '
        'LX21
        '
        Me.LX21.BackColor = System.Drawing.Color.White
        Me.LX21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX21.Location = New System.Drawing.Point(1213, 173)
        Me.LX21.Name = "LX21"
        Me.LX21.Size = New System.Drawing.Size(120, 22)
        Me.LX21.TabIndex = 233
        Me.LX21.Text = "LX21"
        '
        'LX20
        '
        Me.LX20.BackColor = System.Drawing.Color.White
        Me.LX20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX20.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX20.Location = New System.Drawing.Point(1213, 145)
        Me.LX20.Name = "LX20"
        Me.LX20.Size = New System.Drawing.Size(120, 22)
        Me.LX20.TabIndex = 232
        Me.LX20.Text = "LX20"
        '
        'LX19
        '
        Me.LX19.BackColor = System.Drawing.Color.White
        Me.LX19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX19.Location = New System.Drawing.Point(1213, 117)
        Me.LX19.Name = "LX19"
        Me.LX19.Size = New System.Drawing.Size(120, 22)
        Me.LX19.TabIndex = 231
        Me.LX19.Text = "LX19"
        '
        'LX18
        '
        Me.LX18.BackColor = System.Drawing.Color.White
        Me.LX18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX18.Location = New System.Drawing.Point(1213, 89)
        Me.LX18.Name = "LX18"
        Me.LX18.Size = New System.Drawing.Size(120, 22)
        Me.LX18.TabIndex = 230
        Me.LX18.Text = "LX18"
        '
        'LX17
        '
        Me.LX17.BackColor = System.Drawing.Color.White
        Me.LX17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX17.Location = New System.Drawing.Point(1213, 61)
        Me.LX17.Name = "LX17"
        Me.LX17.Size = New System.Drawing.Size(120, 22)
        Me.LX17.TabIndex = 229
        Me.LX17.Text = "LX17"
        '
        'LX16
        '
        Me.LX16.BackColor = System.Drawing.Color.White
        Me.LX16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LX16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LX16.Location = New System.Drawing.Point(1213, 33)
        Me.LX16.Name = "LX16"
        Me.LX16.Size = New System.Drawing.Size(120, 22)
        Me.LX16.TabIndex = 228
        Me.LX16.Text = "LX16"
        '
        'CmdTalkSet
        '
        Me.CmdTalkSet.Location = New System.Drawing.Point(1030, 11)
        Me.CmdTalkSet.Name = "CmdTalkSet"
        Me.CmdTalkSet.Size = New System.Drawing.Size(44, 21)
        Me.CmdTalkSet.TabIndex = 244
        Me.CmdTalkSet.Text = "設定"
        Me.CmdTalkSet.UseVisualStyleBackColor = True
        '
        'CmdKaoSet
        '
        Me.CmdKaoSet.Location = New System.Drawing.Point(1199, 10)
        Me.CmdKaoSet.Name = "CmdKaoSet"
        Me.CmdKaoSet.Size = New System.Drawing.Size(44, 21)
        Me.CmdKaoSet.TabIndex = 245
        Me.CmdKaoSet.Text = "設定"
        Me.CmdKaoSet.UseVisualStyleBackColor = True
        '
        'CmdManSet
        '
        Me.CmdManSet.Location = New System.Drawing.Point(846, 10)
        Me.CmdManSet.Name = "CmdManSet"
        Me.CmdManSet.Size = New System.Drawing.Size(44, 21)
        Me.CmdManSet.TabIndex = 246
        Me.CmdManSet.Text = "設定"
        Me.CmdManSet.UseVisualStyleBackColor = True
        '
        'CmdVB
        '
        Me.CmdVB.BackgroundImage = CType(resources.GetObject("CmdVB.BackgroundImage"), System.Drawing.Image)
        Me.CmdVB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdVB.Location = New System.Drawing.Point(1007, 597)
        Me.CmdVB.Name = "CmdVB"
        Me.CmdVB.Size = New System.Drawing.Size(38, 38)
        Me.CmdVB.TabIndex = 247
        Me.ToolTip1.SetToolTip(Me.CmdVB, "マイク音声の送信")
        Me.CmdVB.UseVisualStyleBackColor = True
        '
        'CmdVA
        '
        Me.CmdVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdVA.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdVA.Location = New System.Drawing.Point(963, 597)
        Me.CmdVA.Name = "CmdVA"
        Me.CmdVA.Size = New System.Drawing.Size(38, 38)
        Me.CmdVA.TabIndex = 248
        Me.CmdVA.Text = "Ａ"
        Me.ToolTip1.SetToolTip(Me.CmdVA, "任意トークをパソコンで発声")
        Me.CmdVA.UseVisualStyleBackColor = True
        '
        'LH1
        '
        Me.LH1.AutoSize = True
        Me.LH1.Location = New System.Drawing.Point(346, 577)
        Me.LH1.Name = "LH1"
        Me.LH1.Size = New System.Drawing.Size(25, 12)
        Me.LH1.TabIndex = 249
        Me.LH1.Text = "LH1"
        Me.LH1.Visible = False
        '
        'BT02
        '
        Me.BT02.Location = New System.Drawing.Point(1144, 589)
        Me.BT02.Name = "BT02"
        Me.BT02.Size = New System.Drawing.Size(90, 21)
        Me.BT02.TabIndex = 250
        Me.BT02.Text = "操られ更新"
        Me.BT02.UseVisualStyleBackColor = True
        '
        'TM2
        '
        Me.TM2.Interval = 1000
        '
        'TM3
        '
        Me.TM3.Interval = 1000
        '
        'BT03
        '
        Me.BT03.Location = New System.Drawing.Point(1144, 568)
        Me.BT03.Name = "BT03"
        Me.BT03.Size = New System.Drawing.Size(90, 21)
        Me.BT03.TabIndex = 251
        Me.BT03.Text = "設定再読込"
        Me.BT03.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(377, 621)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 254
        Me.Label6.Text = "1/10秒"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(214, 621)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 253
        Me.Label7.Text = "相手側読込間隔"
        '
        'DmUP1
        '
        Me.DmUP1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DmUP1.Items.Add("2")
        Me.DmUP1.Items.Add("3")
        Me.DmUP1.Items.Add("4")
        Me.DmUP1.Items.Add("5")
        Me.DmUP1.Items.Add("6")
        Me.DmUP1.Items.Add("7")
        Me.DmUP1.Items.Add("8")
        Me.DmUP1.Items.Add("9")
        Me.DmUP1.Items.Add("10")
        Me.DmUP1.Location = New System.Drawing.Point(314, 615)
        Me.DmUP1.Name = "DmUP1"
        Me.DmUP1.Size = New System.Drawing.Size(47, 19)
        Me.DmUP1.TabIndex = 252
        Me.DmUP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TM4
        '
        Me.TM4.Interval = 1000
        '
        'TGLB1
        '
        Me.TGLB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TGLB1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TGLB1.Location = New System.Drawing.Point(104, 616)
        Me.TGLB1.Name = "TGLB1"
        Me.TGLB1.Size = New System.Drawing.Size(88, 16)
        Me.TGLB1.TabIndex = 255
        Me.TGLB1.Text = "アイテムFREE"
        Me.TGLB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PCX2
        '
        Me.PCX2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCX2.Location = New System.Drawing.Point(83, 276)
        Me.PCX2.Name = "PCX2"
        Me.PCX2.Size = New System.Drawing.Size(94, 87)
        Me.PCX2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PCX2.TabIndex = 256
        Me.PCX2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PCX2, "ドラッグで移動 : マウスホイールで拡大縮小")
        '
        'LC0
        '
        Me.LC0.BackColor = System.Drawing.Color.White
        Me.LC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LC0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LC0.Location = New System.Drawing.Point(1044, 488)
        Me.LC0.Name = "LC0"
        Me.LC0.Size = New System.Drawing.Size(23, 22)
        Me.LC0.TabIndex = 257
        Me.LC0.Text = "Label2"
        Me.ToolTip1.SetToolTip(Me.LC0, "左クリック:色の設定　/　右クリック:色の変更")
        '
        'LC1
        '
        Me.LC1.BackColor = System.Drawing.Color.White
        Me.LC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LC1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LC1.Location = New System.Drawing.Point(1073, 488)
        Me.LC1.Name = "LC1"
        Me.LC1.Size = New System.Drawing.Size(23, 22)
        Me.LC1.TabIndex = 258
        Me.LC1.Text = "Label2"
        Me.ToolTip1.SetToolTip(Me.LC1, "左クリック:色の設定　/　右クリック:色の変更")
        '
        'LC2
        '
        Me.LC2.BackColor = System.Drawing.Color.White
        Me.LC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LC2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LC2.Location = New System.Drawing.Point(1102, 488)
        Me.LC2.Name = "LC2"
        Me.LC2.Size = New System.Drawing.Size(23, 22)
        Me.LC2.TabIndex = 259
        Me.LC2.Text = "Label2"
        Me.ToolTip1.SetToolTip(Me.LC2, "左クリック:色の設定　/　右クリック:色の変更")
        '
        'LC3
        '
        Me.LC3.BackColor = System.Drawing.Color.White
        Me.LC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LC3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LC3.Location = New System.Drawing.Point(1204, 488)
        Me.LC3.Name = "LC3"
        Me.LC3.Size = New System.Drawing.Size(23, 22)
        Me.LC3.TabIndex = 260
        Me.LC3.Text = "Label2"
        Me.ToolTip1.SetToolTip(Me.LC3, "左クリック:色の設定　/　右クリック:色の変更")
        '
        'LC4
        '
        Me.LC4.BackColor = System.Drawing.Color.White
        Me.LC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LC4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LC4.Location = New System.Drawing.Point(1233, 488)
        Me.LC4.Name = "LC4"
        Me.LC4.Size = New System.Drawing.Size(23, 22)
        Me.LC4.TabIndex = 261
        Me.LC4.Text = "Label2"
        Me.ToolTip1.SetToolTip(Me.LC4, "左クリック:色の設定　/　右クリック:色の変更")
        '
        'LC5
        '
        Me.LC5.BackColor = System.Drawing.Color.White
        Me.LC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LC5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LC5.Location = New System.Drawing.Point(1262, 488)
        Me.LC5.Name = "LC5"
        Me.LC5.Size = New System.Drawing.Size(23, 22)
        Me.LC5.TabIndex = 262
        Me.LC5.Text = "Label2"
        Me.ToolTip1.SetToolTip(Me.LC5, "左クリック:色の設定　/　右クリック:色の変更")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(990, 492)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 12)
        Me.Label9.TabIndex = 277
        Me.Label9.Text = "トーク色"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(1145, 493)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 278
        Me.Label10.Text = "顔文字色"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OP3)
        Me.GroupBox1.Controls.Add(Me.OP2)
        Me.GroupBox1.Controls.Add(Me.OP1)
        Me.GroupBox1.Location = New System.Drawing.Point(693, 485)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox1.TabIndex = 279
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "再生 音量"
        '
        'OP3
        '
        Me.OP3.AutoSize = True
        Me.OP3.Location = New System.Drawing.Point(89, 18)
        Me.OP3.Name = "OP3"
        Me.OP3.Size = New System.Drawing.Size(35, 16)
        Me.OP3.TabIndex = 2
        Me.OP3.TabStop = True
        Me.OP3.Text = "小"
        Me.OP3.UseVisualStyleBackColor = True
        '
        'OP2
        '
        Me.OP2.AutoSize = True
        Me.OP2.Location = New System.Drawing.Point(51, 18)
        Me.OP2.Name = "OP2"
        Me.OP2.Size = New System.Drawing.Size(35, 16)
        Me.OP2.TabIndex = 1
        Me.OP2.TabStop = True
        Me.OP2.Text = "並"
        Me.OP2.UseVisualStyleBackColor = True
        '
        'OP1
        '
        Me.OP1.AutoSize = True
        Me.OP1.Location = New System.Drawing.Point(11, 18)
        Me.OP1.Name = "OP1"
        Me.OP1.Size = New System.Drawing.Size(35, 16)
        Me.OP1.TabIndex = 0
        Me.OP1.TabStop = True
        Me.OP1.Text = "大"
        Me.OP1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.OP9)
        Me.GroupBox3.Controls.Add(Me.OP8)
        Me.GroupBox3.Controls.Add(Me.OP7)
        Me.GroupBox3.Location = New System.Drawing.Point(833, 536)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox3.TabIndex = 282
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "PC声　スピード"
        '
        'OP9
        '
        Me.OP9.AutoSize = True
        Me.OP9.Location = New System.Drawing.Point(89, 18)
        Me.OP9.Name = "OP9"
        Me.OP9.Size = New System.Drawing.Size(35, 16)
        Me.OP9.TabIndex = 2
        Me.OP9.TabStop = True
        Me.OP9.Text = "遅"
        Me.OP9.UseVisualStyleBackColor = True
        '
        'OP8
        '
        Me.OP8.AutoSize = True
        Me.OP8.Location = New System.Drawing.Point(51, 18)
        Me.OP8.Name = "OP8"
        Me.OP8.Size = New System.Drawing.Size(35, 16)
        Me.OP8.TabIndex = 1
        Me.OP8.TabStop = True
        Me.OP8.Text = "並"
        Me.OP8.UseVisualStyleBackColor = True
        '
        'OP7
        '
        Me.OP7.AutoSize = True
        Me.OP7.Location = New System.Drawing.Point(11, 18)
        Me.OP7.Name = "OP7"
        Me.OP7.Size = New System.Drawing.Size(35, 16)
        Me.OP7.TabIndex = 0
        Me.OP7.TabStop = True
        Me.OP7.Text = "早"
        Me.OP7.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.OP6)
        Me.GroupBox4.Controls.Add(Me.OP5)
        Me.GroupBox4.Controls.Add(Me.OP4)
        Me.GroupBox4.Location = New System.Drawing.Point(693, 536)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox4.TabIndex = 281
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PC声　音量"
        '
        'OP6
        '
        Me.OP6.AutoSize = True
        Me.OP6.Location = New System.Drawing.Point(89, 18)
        Me.OP6.Name = "OP6"
        Me.OP6.Size = New System.Drawing.Size(35, 16)
        Me.OP6.TabIndex = 2
        Me.OP6.TabStop = True
        Me.OP6.Text = "小"
        Me.OP6.UseVisualStyleBackColor = True
        '
        'OP5
        '
        Me.OP5.AutoSize = True
        Me.OP5.Location = New System.Drawing.Point(51, 18)
        Me.OP5.Name = "OP5"
        Me.OP5.Size = New System.Drawing.Size(35, 16)
        Me.OP5.TabIndex = 1
        Me.OP5.TabStop = True
        Me.OP5.Text = "並"
        Me.OP5.UseVisualStyleBackColor = True
        '
        'OP4
        '
        Me.OP4.AutoSize = True
        Me.OP4.Location = New System.Drawing.Point(11, 18)
        Me.OP4.Name = "OP4"
        Me.OP4.Size = New System.Drawing.Size(35, 16)
        Me.OP4.TabIndex = 0
        Me.OP4.TabStop = True
        Me.OP4.Text = "大"
        Me.OP4.UseVisualStyleBackColor = True
        '
        'BTX1
        '
        Me.BTX1.Location = New System.Drawing.Point(584, 394)
        Me.BTX1.Name = "BTX1"
        Me.BTX1.Size = New System.Drawing.Size(90, 21)
        Me.BTX1.TabIndex = 283
        Me.BTX1.Text = "キャラ非表示"
        Me.BTX1.UseVisualStyleBackColor = True
        '
        'BTX2
        '
        Me.BTX2.Location = New System.Drawing.Point(584, 414)
        Me.BTX2.Name = "BTX2"
        Me.BTX2.Size = New System.Drawing.Size(90, 21)
        Me.BTX2.TabIndex = 284
        Me.BTX2.Text = "漫符非表示"
        Me.BTX2.UseVisualStyleBackColor = True
        '
        'BTX3
        '
        Me.BTX3.Location = New System.Drawing.Point(584, 434)
        Me.BTX3.Name = "BTX3"
        Me.BTX3.Size = New System.Drawing.Size(90, 21)
        Me.BTX3.TabIndex = 285
        Me.BTX3.Text = "背景表示"
        Me.BTX3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OX3)
        Me.GroupBox2.Controls.Add(Me.OX2)
        Me.GroupBox2.Controls.Add(Me.OX1)
        Me.GroupBox2.Location = New System.Drawing.Point(984, 519)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox2.TabIndex = 287
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "トーク表現"
        '
        'OX3
        '
        Me.OX3.AutoSize = True
        Me.OX3.Location = New System.Drawing.Point(89, 18)
        Me.OX3.Name = "OX3"
        Me.OX3.Size = New System.Drawing.Size(32, 16)
        Me.OX3.TabIndex = 2
        Me.OX3.TabStop = True
        Me.OX3.Text = "ス"
        Me.ToolTip1.SetToolTip(Me.OX3, "左から右へ流す。")
        Me.OX3.UseVisualStyleBackColor = True
        '
        'OX2
        '
        Me.OX2.AutoSize = True
        Me.OX2.Location = New System.Drawing.Point(51, 18)
        Me.OX2.Name = "OX2"
        Me.OX2.Size = New System.Drawing.Size(35, 16)
        Me.OX2.TabIndex = 1
        Me.OX2.TabStop = True
        Me.OX2.Text = "点"
        Me.OX2.UseVisualStyleBackColor = True
        '
        'OX1
        '
        Me.OX1.AutoSize = True
        Me.OX1.Location = New System.Drawing.Point(11, 18)
        Me.OX1.Name = "OX1"
        Me.OX1.Size = New System.Drawing.Size(35, 16)
        Me.OX1.TabIndex = 0
        Me.OX1.TabStop = True
        Me.OX1.Text = "普"
        Me.OX1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.OX6)
        Me.GroupBox5.Controls.Add(Me.OX5)
        Me.GroupBox5.Controls.Add(Me.OX4)
        Me.GroupBox5.Location = New System.Drawing.Point(1139, 519)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox5.TabIndex = 288
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "顔文字表現"
        '
        'OX6
        '
        Me.OX6.AutoSize = True
        Me.OX6.Location = New System.Drawing.Point(89, 18)
        Me.OX6.Name = "OX6"
        Me.OX6.Size = New System.Drawing.Size(32, 16)
        Me.OX6.TabIndex = 2
        Me.OX6.TabStop = True
        Me.OX6.Text = "ス"
        Me.ToolTip1.SetToolTip(Me.OX6, "左から右へ流す。")
        Me.OX6.UseVisualStyleBackColor = True
        '
        'OX5
        '
        Me.OX5.AutoSize = True
        Me.OX5.Location = New System.Drawing.Point(51, 18)
        Me.OX5.Name = "OX5"
        Me.OX5.Size = New System.Drawing.Size(35, 16)
        Me.OX5.TabIndex = 1
        Me.OX5.TabStop = True
        Me.OX5.Text = "点"
        Me.OX5.UseVisualStyleBackColor = True
        '
        'OX4
        '
        Me.OX4.AutoSize = True
        Me.OX4.Location = New System.Drawing.Point(11, 18)
        Me.OX4.Name = "OX4"
        Me.OX4.Size = New System.Drawing.Size(35, 16)
        Me.OX4.TabIndex = 0
        Me.OX4.TabStop = True
        Me.OX4.Text = "普"
        Me.OX4.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.OX9)
        Me.GroupBox6.Controls.Add(Me.OX8)
        Me.GroupBox6.Controls.Add(Me.OX7)
        Me.GroupBox6.Location = New System.Drawing.Point(833, 485)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox6.TabIndex = 289
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "漫符表現"
        '
        'OX9
        '
        Me.OX9.AutoSize = True
        Me.OX9.Location = New System.Drawing.Point(89, 18)
        Me.OX9.Name = "OX9"
        Me.OX9.Size = New System.Drawing.Size(35, 16)
        Me.OX9.TabIndex = 2
        Me.OX9.TabStop = True
        Me.OX9.Text = "持"
        Me.OX9.UseVisualStyleBackColor = True
        '
        'OX8
        '
        Me.OX8.AutoSize = True
        Me.OX8.Location = New System.Drawing.Point(51, 18)
        Me.OX8.Name = "OX8"
        Me.OX8.Size = New System.Drawing.Size(35, 16)
        Me.OX8.TabIndex = 1
        Me.OX8.TabStop = True
        Me.OX8.Text = "点"
        Me.OX8.UseVisualStyleBackColor = True
        '
        'OX7
        '
        Me.OX7.AutoSize = True
        Me.OX7.Location = New System.Drawing.Point(11, 18)
        Me.OX7.Name = "OX7"
        Me.OX7.Size = New System.Drawing.Size(35, 16)
        Me.OX7.TabIndex = 0
        Me.OX7.TabStop = True
        Me.OX7.Text = "普"
        Me.OX7.UseVisualStyleBackColor = True
        '
        'BT04
        '
        Me.BT04.Location = New System.Drawing.Point(1240, 589)
        Me.BT04.Name = "BT04"
        Me.BT04.Size = New System.Drawing.Size(90, 21)
        Me.BT04.TabIndex = 290
        Me.BT04.Text = "操られ終了"
        Me.BT04.UseVisualStyleBackColor = True
        '
        'BTX4
        '
        Me.BTX4.Enabled = False
        Me.BTX4.Location = New System.Drawing.Point(584, 454)
        Me.BTX4.Name = "BTX4"
        Me.BTX4.Size = New System.Drawing.Size(90, 21)
        Me.BTX4.TabIndex = 291
        Me.BTX4.Text = "背景読込"
        Me.BTX4.UseVisualStyleBackColor = True
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1341, 642)
        Me.Controls.Add(Me.BTX4)
        Me.Controls.Add(Me.BT04)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BTX3)
        Me.Controls.Add(Me.BTX2)
        Me.Controls.Add(Me.BTX1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LC5)
        Me.Controls.Add(Me.LC4)
        Me.Controls.Add(Me.LC3)
        Me.Controls.Add(Me.LC2)
        Me.Controls.Add(Me.LC1)
        Me.Controls.Add(Me.LC0)
        Me.Controls.Add(Me.TGLB1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DmUP1)
        Me.Controls.Add(Me.BT03)
        Me.Controls.Add(Me.BT02)
        Me.Controls.Add(Me.LH1)
        Me.Controls.Add(Me.CmdVA)
        Me.Controls.Add(Me.CmdVB)
        Me.Controls.Add(Me.CmdManSet)
        Me.Controls.Add(Me.CmdKaoSet)
        Me.Controls.Add(Me.CmdTalkSet)
        Me.Controls.Add(Me.LX31)
        Me.Controls.Add(Me.LX30)
        Me.Controls.Add(Me.LX29)
        Me.Controls.Add(Me.LX28)
        Me.Controls.Add(Me.LX27)
        Me.Controls.Add(Me.LX26)
        Me.Controls.Add(Me.LX25)
        Me.Controls.Add(Me.LX24)
        Me.Controls.Add(Me.LX23)
        Me.Controls.Add(Me.LX22)
        Me.Controls.Add(Me.LX21)
        Me.Controls.Add(Me.LX20)
        Me.Controls.Add(Me.LX19)
        Me.Controls.Add(Me.LX18)
        Me.Controls.Add(Me.LX17)
        Me.Controls.Add(Me.LX16)
        Me.Controls.Add(Me.LX15)
        Me.Controls.Add(Me.LX14)
        Me.Controls.Add(Me.LX13)
        Me.Controls.Add(Me.LX12)
        Me.Controls.Add(Me.LX11)
        Me.Controls.Add(Me.LX10)
        Me.Controls.Add(Me.LX9)
        Me.Controls.Add(Me.LX8)
        Me.Controls.Add(Me.LX7)
        Me.Controls.Add(Me.LX6)
        Me.Controls.Add(Me.LX5)
        Me.Controls.Add(Me.LX4)
        Me.Controls.Add(Me.LX3)
        Me.Controls.Add(Me.LX2)
        Me.Controls.Add(Me.LX1)
        Me.Controls.Add(Me.LX0)
        Me.Controls.Add(Me.LT15)
        Me.Controls.Add(Me.LT14)
        Me.Controls.Add(Me.LT13)
        Me.Controls.Add(Me.LT12)
        Me.Controls.Add(Me.LT11)
        Me.Controls.Add(Me.LT10)
        Me.Controls.Add(Me.LT9)
        Me.Controls.Add(Me.LT8)
        Me.Controls.Add(Me.LT7)
        Me.Controls.Add(Me.LT6)
        Me.Controls.Add(Me.LT5)
        Me.Controls.Add(Me.LT4)
        Me.Controls.Add(Me.LT3)
        Me.Controls.Add(Me.LT2)
        Me.Controls.Add(Me.LT1)
        Me.Controls.Add(Me.LT0)
        Me.Controls.Add(Me.LBN4)
        Me.Controls.Add(Me.LBN3)
        Me.Controls.Add(Me.LBN2)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmdKf)
        Me.Controls.Add(Me.CmdTf)
        Me.Controls.Add(Me.LB10)
        Me.Controls.Add(Me.LBM1)
        Me.Controls.Add(Me.BT01)
        Me.Controls.Add(Me.LbInfo3)
        Me.Controls.Add(Me.CmdDR)
        Me.Controls.Add(Me.CmdDL)
        Me.Controls.Add(Me.CmdUL)
        Me.Controls.Add(Me.CmdUR)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PXC0)
        Me.Controls.Add(Me.PXC15)
        Me.Controls.Add(Me.PXC14)
        Me.Controls.Add(Me.PXC13)
        Me.Controls.Add(Me.PXC12)
        Me.Controls.Add(Me.PXC11)
        Me.Controls.Add(Me.PXC10)
        Me.Controls.Add(Me.PXC9)
        Me.Controls.Add(Me.PXC8)
        Me.Controls.Add(Me.PXC7)
        Me.Controls.Add(Me.PXC6)
        Me.Controls.Add(Me.PXC5)
        Me.Controls.Add(Me.PXC4)
        Me.Controls.Add(Me.PXC3)
        Me.Controls.Add(Me.PXC2)
        Me.Controls.Add(Me.PXC1)
        Me.Controls.Add(Me.PIC15)
        Me.Controls.Add(Me.PIC14)
        Me.Controls.Add(Me.PIC13)
        Me.Controls.Add(Me.PIC12)
        Me.Controls.Add(Me.PIC11)
        Me.Controls.Add(Me.PIC10)
        Me.Controls.Add(Me.PIC9)
        Me.Controls.Add(Me.PIC8)
        Me.Controls.Add(Me.PIC7)
        Me.Controls.Add(Me.PIC6)
        Me.Controls.Add(Me.PIC5)
        Me.Controls.Add(Me.PIC4)
        Me.Controls.Add(Me.PIC3)
        Me.Controls.Add(Me.PIC2)
        Me.Controls.Add(Me.PIC1)
        Me.Controls.Add(Me.PIC0)
        Me.Controls.Add(Me.NiniTxt)
        Me.Controls.Add(Me.LBST)
        Me.Controls.Add(Me.LB99)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LBN1)
        Me.Controls.Add(Me.CmdRR)
        Me.Controls.Add(Me.CmdDD)
        Me.Controls.Add(Me.CmdLL)
        Me.Controls.Add(Me.CmdUU)
        Me.Controls.Add(Me.LBH1)
        Me.Controls.Add(Me.LBH2)
        Me.Controls.Add(Me.PCX2)
        Me.Controls.Add(Me.PCX1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ほにまる操作盤"
        CType(Me.PIC15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PXC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
