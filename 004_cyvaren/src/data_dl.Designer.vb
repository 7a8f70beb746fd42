<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class data_dl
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
        Me.TXX16 = New System.Windows.Forms.TextBox()
        Me.TXX31 = New System.Windows.Forms.TextBox()
        Me.TXX30 = New System.Windows.Forms.TextBox()
        Me.TXX29 = New System.Windows.Forms.TextBox()
        Me.TXX28 = New System.Windows.Forms.TextBox()
        Me.TXX27 = New System.Windows.Forms.TextBox()
        Me.TXX26 = New System.Windows.Forms.TextBox()
        Me.TXX25 = New System.Windows.Forms.TextBox()
        Me.TXX24 = New System.Windows.Forms.TextBox()
        Me.TXX23 = New System.Windows.Forms.TextBox()
        Me.TXX22 = New System.Windows.Forms.TextBox()
        Me.TXX21 = New System.Windows.Forms.TextBox()
        Me.TXX20 = New System.Windows.Forms.TextBox()
        Me.TXX19 = New System.Windows.Forms.TextBox()
        Me.TXX18 = New System.Windows.Forms.TextBox()
        Me.TXX17 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXX0 = New System.Windows.Forms.TextBox()
        Me.TXX15 = New System.Windows.Forms.TextBox()
        Me.TXX14 = New System.Windows.Forms.TextBox()
        Me.TXX13 = New System.Windows.Forms.TextBox()
        Me.TXX12 = New System.Windows.Forms.TextBox()
        Me.TXX11 = New System.Windows.Forms.TextBox()
        Me.TXX10 = New System.Windows.Forms.TextBox()
        Me.TXX9 = New System.Windows.Forms.TextBox()
        Me.TXX8 = New System.Windows.Forms.TextBox()
        Me.TXX7 = New System.Windows.Forms.TextBox()
        Me.TXX6 = New System.Windows.Forms.TextBox()
        Me.TXX5 = New System.Windows.Forms.TextBox()
        Me.TXX4 = New System.Windows.Forms.TextBox()
        Me.TXX3 = New System.Windows.Forms.TextBox()
        Me.TXX2 = New System.Windows.Forms.TextBox()
        Me.TXX1 = New System.Windows.Forms.TextBox()
        Me.TXT0 = New System.Windows.Forms.TextBox()
        Me.TXT15 = New System.Windows.Forms.TextBox()
        Me.TXT14 = New System.Windows.Forms.TextBox()
        Me.TXT13 = New System.Windows.Forms.TextBox()
        Me.TXT12 = New System.Windows.Forms.TextBox()
        Me.TXT11 = New System.Windows.Forms.TextBox()
        Me.TXT10 = New System.Windows.Forms.TextBox()
        Me.TXT9 = New System.Windows.Forms.TextBox()
        Me.TXT8 = New System.Windows.Forms.TextBox()
        Me.TXT7 = New System.Windows.Forms.TextBox()
        Me.TXT6 = New System.Windows.Forms.TextBox()
        Me.TXT5 = New System.Windows.Forms.TextBox()
        Me.TXT4 = New System.Windows.Forms.TextBox()
        Me.TXT3 = New System.Windows.Forms.TextBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CK0 = New System.Windows.Forms.CheckBox()
        Me.CK1 = New System.Windows.Forms.CheckBox()
        Me.CK2 = New System.Windows.Forms.CheckBox()
        Me.CK5 = New System.Windows.Forms.CheckBox()
        Me.CK4 = New System.Windows.Forms.CheckBox()
        Me.CK3 = New System.Windows.Forms.CheckBox()
        Me.CK8 = New System.Windows.Forms.CheckBox()
        Me.CK7 = New System.Windows.Forms.CheckBox()
        Me.CK6 = New System.Windows.Forms.CheckBox()
        Me.CK11 = New System.Windows.Forms.CheckBox()
        Me.CK10 = New System.Windows.Forms.CheckBox()
        Me.CK9 = New System.Windows.Forms.CheckBox()
        Me.CK14 = New System.Windows.Forms.CheckBox()
        Me.CK13 = New System.Windows.Forms.CheckBox()
        Me.CK12 = New System.Windows.Forms.CheckBox()
        Me.CK15 = New System.Windows.Forms.CheckBox()
        Me.LB5 = New System.Windows.Forms.Label()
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
        Me.SuspendLayout()
        '
        'TXX16
        '
        Me.TXX16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX16.Location = New System.Drawing.Point(564, 83)
        Me.TXX16.Name = "TXX16"
        Me.TXX16.Size = New System.Drawing.Size(120, 22)
        Me.TXX16.TabIndex = 254
        Me.TXX16.TabStop = False
        '
        'TXX31
        '
        Me.TXX31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX31.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX31.Location = New System.Drawing.Point(565, 503)
        Me.TXX31.Name = "TXX31"
        Me.TXX31.Size = New System.Drawing.Size(120, 22)
        Me.TXX31.TabIndex = 253
        Me.TXX31.TabStop = False
        '
        'TXX30
        '
        Me.TXX30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX30.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX30.Location = New System.Drawing.Point(565, 475)
        Me.TXX30.Name = "TXX30"
        Me.TXX30.Size = New System.Drawing.Size(120, 22)
        Me.TXX30.TabIndex = 252
        Me.TXX30.TabStop = False
        '
        'TXX29
        '
        Me.TXX29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX29.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX29.Location = New System.Drawing.Point(565, 447)
        Me.TXX29.Name = "TXX29"
        Me.TXX29.Size = New System.Drawing.Size(120, 22)
        Me.TXX29.TabIndex = 251
        Me.TXX29.TabStop = False
        '
        'TXX28
        '
        Me.TXX28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX28.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX28.Location = New System.Drawing.Point(565, 420)
        Me.TXX28.Name = "TXX28"
        Me.TXX28.Size = New System.Drawing.Size(120, 22)
        Me.TXX28.TabIndex = 250
        Me.TXX28.TabStop = False
        '
        'TXX27
        '
        Me.TXX27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX27.Location = New System.Drawing.Point(565, 392)
        Me.TXX27.Name = "TXX27"
        Me.TXX27.Size = New System.Drawing.Size(120, 22)
        Me.TXX27.TabIndex = 249
        Me.TXX27.TabStop = False
        '
        'TXX26
        '
        Me.TXX26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX26.Location = New System.Drawing.Point(565, 364)
        Me.TXX26.Name = "TXX26"
        Me.TXX26.Size = New System.Drawing.Size(120, 22)
        Me.TXX26.TabIndex = 248
        Me.TXX26.TabStop = False
        '
        'TXX25
        '
        Me.TXX25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX25.Location = New System.Drawing.Point(565, 336)
        Me.TXX25.Name = "TXX25"
        Me.TXX25.Size = New System.Drawing.Size(120, 22)
        Me.TXX25.TabIndex = 247
        Me.TXX25.TabStop = False
        '
        'TXX24
        '
        Me.TXX24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX24.Location = New System.Drawing.Point(565, 306)
        Me.TXX24.Name = "TXX24"
        Me.TXX24.Size = New System.Drawing.Size(120, 22)
        Me.TXX24.TabIndex = 246
        Me.TXX24.TabStop = False
        '
        'TXX23
        '
        Me.TXX23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX23.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX23.Location = New System.Drawing.Point(565, 278)
        Me.TXX23.Name = "TXX23"
        Me.TXX23.Size = New System.Drawing.Size(120, 22)
        Me.TXX23.TabIndex = 245
        Me.TXX23.TabStop = False
        '
        'TXX22
        '
        Me.TXX22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX22.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX22.Location = New System.Drawing.Point(565, 250)
        Me.TXX22.Name = "TXX22"
        Me.TXX22.Size = New System.Drawing.Size(120, 22)
        Me.TXX22.TabIndex = 244
        Me.TXX22.TabStop = False
        '
        'TXX21
        '
        Me.TXX21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX21.Location = New System.Drawing.Point(565, 222)
        Me.TXX21.Name = "TXX21"
        Me.TXX21.Size = New System.Drawing.Size(120, 22)
        Me.TXX21.TabIndex = 243
        Me.TXX21.TabStop = False
        '
        'TXX20
        '
        Me.TXX20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX20.Location = New System.Drawing.Point(565, 195)
        Me.TXX20.Name = "TXX20"
        Me.TXX20.Size = New System.Drawing.Size(120, 22)
        Me.TXX20.TabIndex = 242
        Me.TXX20.TabStop = False
        '
        'TXX19
        '
        Me.TXX19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX19.Location = New System.Drawing.Point(565, 167)
        Me.TXX19.Name = "TXX19"
        Me.TXX19.Size = New System.Drawing.Size(120, 22)
        Me.TXX19.TabIndex = 241
        Me.TXX19.TabStop = False
        '
        'TXX18
        '
        Me.TXX18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX18.Location = New System.Drawing.Point(565, 139)
        Me.TXX18.Name = "TXX18"
        Me.TXX18.Size = New System.Drawing.Size(120, 22)
        Me.TXX18.TabIndex = 240
        Me.TXX18.TabStop = False
        '
        'TXX17
        '
        Me.TXX17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX17.Location = New System.Drawing.Point(565, 111)
        Me.TXX17.Name = "TXX17"
        Me.TXX17.Size = New System.Drawing.Size(120, 22)
        Me.TXX17.TabIndex = 239
        Me.TXX17.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(127, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 15)
        Me.Label5.TabIndex = 238
        Me.Label5.Text = "漫符"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(436, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 237
        Me.Label1.Text = "顔文字"
        '
        'TXX0
        '
        Me.TXX0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX0.Location = New System.Drawing.Point(438, 83)
        Me.TXX0.Name = "TXX0"
        Me.TXX0.Size = New System.Drawing.Size(120, 22)
        Me.TXX0.TabIndex = 236
        Me.TXX0.TabStop = False
        '
        'TXX15
        '
        Me.TXX15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX15.Location = New System.Drawing.Point(439, 503)
        Me.TXX15.Name = "TXX15"
        Me.TXX15.Size = New System.Drawing.Size(120, 22)
        Me.TXX15.TabIndex = 235
        Me.TXX15.TabStop = False
        '
        'TXX14
        '
        Me.TXX14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX14.Location = New System.Drawing.Point(439, 475)
        Me.TXX14.Name = "TXX14"
        Me.TXX14.Size = New System.Drawing.Size(120, 22)
        Me.TXX14.TabIndex = 234
        Me.TXX14.TabStop = False
        '
        'TXX13
        '
        Me.TXX13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX13.Location = New System.Drawing.Point(439, 447)
        Me.TXX13.Name = "TXX13"
        Me.TXX13.Size = New System.Drawing.Size(120, 22)
        Me.TXX13.TabIndex = 233
        Me.TXX13.TabStop = False
        '
        'TXX12
        '
        Me.TXX12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX12.Location = New System.Drawing.Point(439, 420)
        Me.TXX12.Name = "TXX12"
        Me.TXX12.Size = New System.Drawing.Size(120, 22)
        Me.TXX12.TabIndex = 232
        Me.TXX12.TabStop = False
        '
        'TXX11
        '
        Me.TXX11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX11.Location = New System.Drawing.Point(439, 392)
        Me.TXX11.Name = "TXX11"
        Me.TXX11.Size = New System.Drawing.Size(120, 22)
        Me.TXX11.TabIndex = 231
        Me.TXX11.TabStop = False
        '
        'TXX10
        '
        Me.TXX10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX10.Location = New System.Drawing.Point(439, 364)
        Me.TXX10.Name = "TXX10"
        Me.TXX10.Size = New System.Drawing.Size(120, 22)
        Me.TXX10.TabIndex = 230
        Me.TXX10.TabStop = False
        '
        'TXX9
        '
        Me.TXX9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX9.Location = New System.Drawing.Point(439, 336)
        Me.TXX9.Name = "TXX9"
        Me.TXX9.Size = New System.Drawing.Size(120, 22)
        Me.TXX9.TabIndex = 229
        Me.TXX9.TabStop = False
        '
        'TXX8
        '
        Me.TXX8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX8.Location = New System.Drawing.Point(439, 306)
        Me.TXX8.Name = "TXX8"
        Me.TXX8.Size = New System.Drawing.Size(120, 22)
        Me.TXX8.TabIndex = 228
        Me.TXX8.TabStop = False
        '
        'TXX7
        '
        Me.TXX7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX7.Location = New System.Drawing.Point(439, 278)
        Me.TXX7.Name = "TXX7"
        Me.TXX7.Size = New System.Drawing.Size(120, 22)
        Me.TXX7.TabIndex = 227
        Me.TXX7.TabStop = False
        '
        'TXX6
        '
        Me.TXX6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX6.Location = New System.Drawing.Point(439, 250)
        Me.TXX6.Name = "TXX6"
        Me.TXX6.Size = New System.Drawing.Size(120, 22)
        Me.TXX6.TabIndex = 226
        Me.TXX6.TabStop = False
        '
        'TXX5
        '
        Me.TXX5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX5.Location = New System.Drawing.Point(439, 222)
        Me.TXX5.Name = "TXX5"
        Me.TXX5.Size = New System.Drawing.Size(120, 22)
        Me.TXX5.TabIndex = 225
        Me.TXX5.TabStop = False
        '
        'TXX4
        '
        Me.TXX4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX4.Location = New System.Drawing.Point(439, 195)
        Me.TXX4.Name = "TXX4"
        Me.TXX4.Size = New System.Drawing.Size(120, 22)
        Me.TXX4.TabIndex = 224
        Me.TXX4.TabStop = False
        '
        'TXX3
        '
        Me.TXX3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX3.Location = New System.Drawing.Point(439, 167)
        Me.TXX3.Name = "TXX3"
        Me.TXX3.Size = New System.Drawing.Size(120, 22)
        Me.TXX3.TabIndex = 223
        Me.TXX3.TabStop = False
        '
        'TXX2
        '
        Me.TXX2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX2.Location = New System.Drawing.Point(439, 139)
        Me.TXX2.Name = "TXX2"
        Me.TXX2.Size = New System.Drawing.Size(120, 22)
        Me.TXX2.TabIndex = 222
        Me.TXX2.TabStop = False
        '
        'TXX1
        '
        Me.TXX1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXX1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXX1.Location = New System.Drawing.Point(439, 111)
        Me.TXX1.Name = "TXX1"
        Me.TXX1.Size = New System.Drawing.Size(120, 22)
        Me.TXX1.TabIndex = 221
        Me.TXX1.TabStop = False
        '
        'TXT0
        '
        Me.TXT0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT0.Location = New System.Drawing.Point(247, 83)
        Me.TXT0.Name = "TXT0"
        Me.TXT0.Size = New System.Drawing.Size(160, 22)
        Me.TXT0.TabIndex = 220
        Me.TXT0.TabStop = False
        '
        'TXT15
        '
        Me.TXT15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT15.Location = New System.Drawing.Point(247, 503)
        Me.TXT15.Name = "TXT15"
        Me.TXT15.Size = New System.Drawing.Size(160, 22)
        Me.TXT15.TabIndex = 219
        Me.TXT15.TabStop = False
        '
        'TXT14
        '
        Me.TXT14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT14.Location = New System.Drawing.Point(247, 475)
        Me.TXT14.Name = "TXT14"
        Me.TXT14.Size = New System.Drawing.Size(160, 22)
        Me.TXT14.TabIndex = 218
        Me.TXT14.TabStop = False
        '
        'TXT13
        '
        Me.TXT13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT13.Location = New System.Drawing.Point(247, 447)
        Me.TXT13.Name = "TXT13"
        Me.TXT13.Size = New System.Drawing.Size(160, 22)
        Me.TXT13.TabIndex = 217
        Me.TXT13.TabStop = False
        '
        'TXT12
        '
        Me.TXT12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT12.Location = New System.Drawing.Point(247, 420)
        Me.TXT12.Name = "TXT12"
        Me.TXT12.Size = New System.Drawing.Size(160, 22)
        Me.TXT12.TabIndex = 216
        Me.TXT12.TabStop = False
        '
        'TXT11
        '
        Me.TXT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT11.Location = New System.Drawing.Point(247, 392)
        Me.TXT11.Name = "TXT11"
        Me.TXT11.Size = New System.Drawing.Size(160, 22)
        Me.TXT11.TabIndex = 215
        Me.TXT11.TabStop = False
        '
        'TXT10
        '
        Me.TXT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT10.Location = New System.Drawing.Point(247, 364)
        Me.TXT10.Name = "TXT10"
        Me.TXT10.Size = New System.Drawing.Size(160, 22)
        Me.TXT10.TabIndex = 214
        Me.TXT10.TabStop = False
        '
        'TXT9
        '
        Me.TXT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT9.Location = New System.Drawing.Point(247, 336)
        Me.TXT9.Name = "TXT9"
        Me.TXT9.Size = New System.Drawing.Size(160, 22)
        Me.TXT9.TabIndex = 213
        Me.TXT9.TabStop = False
        '
        'TXT8
        '
        Me.TXT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT8.Location = New System.Drawing.Point(247, 306)
        Me.TXT8.Name = "TXT8"
        Me.TXT8.Size = New System.Drawing.Size(160, 22)
        Me.TXT8.TabIndex = 212
        Me.TXT8.TabStop = False
        '
        'TXT7
        '
        Me.TXT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT7.Location = New System.Drawing.Point(247, 278)
        Me.TXT7.Name = "TXT7"
        Me.TXT7.Size = New System.Drawing.Size(160, 22)
        Me.TXT7.TabIndex = 211
        Me.TXT7.TabStop = False
        '
        'TXT6
        '
        Me.TXT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT6.Location = New System.Drawing.Point(247, 250)
        Me.TXT6.Name = "TXT6"
        Me.TXT6.Size = New System.Drawing.Size(160, 22)
        Me.TXT6.TabIndex = 210
        Me.TXT6.TabStop = False
        '
        'TXT5
        '
        Me.TXT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT5.Location = New System.Drawing.Point(247, 222)
        Me.TXT5.Name = "TXT5"
        Me.TXT5.Size = New System.Drawing.Size(160, 22)
        Me.TXT5.TabIndex = 209
        Me.TXT5.TabStop = False
        '
        'TXT4
        '
        Me.TXT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT4.Location = New System.Drawing.Point(247, 195)
        Me.TXT4.Name = "TXT4"
        Me.TXT4.Size = New System.Drawing.Size(160, 22)
        Me.TXT4.TabIndex = 208
        Me.TXT4.TabStop = False
        '
        'TXT3
        '
        Me.TXT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT3.Location = New System.Drawing.Point(247, 167)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.Size = New System.Drawing.Size(160, 22)
        Me.TXT3.TabIndex = 207
        Me.TXT3.TabStop = False
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT2.Location = New System.Drawing.Point(247, 139)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(160, 22)
        Me.TXT2.TabIndex = 206
        Me.TXT2.TabStop = False
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(247, 111)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(160, 22)
        Me.TXT1.TabIndex = 205
        Me.TXT1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(244, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 15)
        Me.Label4.TabIndex = 204
        Me.Label4.Text = "トーク/音声"
        '
        'PXC0
        '
        Me.PXC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC0.Location = New System.Drawing.Point(130, 83)
        Me.PXC0.Name = "PXC0"
        Me.PXC0.Size = New System.Drawing.Size(50, 50)
        Me.PXC0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC0.TabIndex = 203
        Me.PXC0.TabStop = False
        '
        'PXC15
        '
        Me.PXC15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC15.Location = New System.Drawing.Point(186, 475)
        Me.PXC15.Name = "PXC15"
        Me.PXC15.Size = New System.Drawing.Size(50, 50)
        Me.PXC15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC15.TabIndex = 202
        Me.PXC15.TabStop = False
        '
        'PXC14
        '
        Me.PXC14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC14.Location = New System.Drawing.Point(186, 418)
        Me.PXC14.Name = "PXC14"
        Me.PXC14.Size = New System.Drawing.Size(50, 50)
        Me.PXC14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC14.TabIndex = 201
        Me.PXC14.TabStop = False
        '
        'PXC13
        '
        Me.PXC13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC13.Location = New System.Drawing.Point(186, 362)
        Me.PXC13.Name = "PXC13"
        Me.PXC13.Size = New System.Drawing.Size(50, 50)
        Me.PXC13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC13.TabIndex = 200
        Me.PXC13.TabStop = False
        '
        'PXC12
        '
        Me.PXC12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC12.Location = New System.Drawing.Point(186, 306)
        Me.PXC12.Name = "PXC12"
        Me.PXC12.Size = New System.Drawing.Size(50, 50)
        Me.PXC12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC12.TabIndex = 199
        Me.PXC12.TabStop = False
        '
        'PXC11
        '
        Me.PXC11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC11.Location = New System.Drawing.Point(186, 250)
        Me.PXC11.Name = "PXC11"
        Me.PXC11.Size = New System.Drawing.Size(50, 50)
        Me.PXC11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC11.TabIndex = 198
        Me.PXC11.TabStop = False
        '
        'PXC10
        '
        Me.PXC10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC10.Location = New System.Drawing.Point(186, 195)
        Me.PXC10.Name = "PXC10"
        Me.PXC10.Size = New System.Drawing.Size(50, 50)
        Me.PXC10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC10.TabIndex = 197
        Me.PXC10.TabStop = False
        '
        'PXC9
        '
        Me.PXC9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC9.Location = New System.Drawing.Point(186, 139)
        Me.PXC9.Name = "PXC9"
        Me.PXC9.Size = New System.Drawing.Size(50, 50)
        Me.PXC9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC9.TabIndex = 196
        Me.PXC9.TabStop = False
        '
        'PXC8
        '
        Me.PXC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC8.Location = New System.Drawing.Point(186, 83)
        Me.PXC8.Name = "PXC8"
        Me.PXC8.Size = New System.Drawing.Size(50, 50)
        Me.PXC8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC8.TabIndex = 195
        Me.PXC8.TabStop = False
        '
        'PXC7
        '
        Me.PXC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC7.Location = New System.Drawing.Point(130, 475)
        Me.PXC7.Name = "PXC7"
        Me.PXC7.Size = New System.Drawing.Size(50, 50)
        Me.PXC7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC7.TabIndex = 194
        Me.PXC7.TabStop = False
        '
        'PXC6
        '
        Me.PXC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC6.Location = New System.Drawing.Point(130, 420)
        Me.PXC6.Name = "PXC6"
        Me.PXC6.Size = New System.Drawing.Size(50, 50)
        Me.PXC6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC6.TabIndex = 193
        Me.PXC6.TabStop = False
        '
        'PXC5
        '
        Me.PXC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC5.Location = New System.Drawing.Point(130, 362)
        Me.PXC5.Name = "PXC5"
        Me.PXC5.Size = New System.Drawing.Size(50, 50)
        Me.PXC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC5.TabIndex = 192
        Me.PXC5.TabStop = False
        '
        'PXC4
        '
        Me.PXC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC4.Location = New System.Drawing.Point(130, 306)
        Me.PXC4.Name = "PXC4"
        Me.PXC4.Size = New System.Drawing.Size(50, 50)
        Me.PXC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC4.TabIndex = 191
        Me.PXC4.TabStop = False
        '
        'PXC3
        '
        Me.PXC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC3.Location = New System.Drawing.Point(130, 250)
        Me.PXC3.Name = "PXC3"
        Me.PXC3.Size = New System.Drawing.Size(50, 50)
        Me.PXC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC3.TabIndex = 190
        Me.PXC3.TabStop = False
        '
        'PXC2
        '
        Me.PXC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC2.Location = New System.Drawing.Point(130, 195)
        Me.PXC2.Name = "PXC2"
        Me.PXC2.Size = New System.Drawing.Size(50, 50)
        Me.PXC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC2.TabIndex = 189
        Me.PXC2.TabStop = False
        '
        'PXC1
        '
        Me.PXC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PXC1.Location = New System.Drawing.Point(130, 139)
        Me.PXC1.Name = "PXC1"
        Me.PXC1.Size = New System.Drawing.Size(50, 50)
        Me.PXC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PXC1.TabIndex = 188
        Me.PXC1.TabStop = False
        '
        'PIC15
        '
        Me.PIC15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC15.Location = New System.Drawing.Point(74, 475)
        Me.PIC15.Name = "PIC15"
        Me.PIC15.Size = New System.Drawing.Size(50, 50)
        Me.PIC15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC15.TabIndex = 187
        Me.PIC15.TabStop = False
        '
        'PIC14
        '
        Me.PIC14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC14.Location = New System.Drawing.Point(73, 418)
        Me.PIC14.Name = "PIC14"
        Me.PIC14.Size = New System.Drawing.Size(50, 50)
        Me.PIC14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC14.TabIndex = 186
        Me.PIC14.TabStop = False
        '
        'PIC13
        '
        Me.PIC13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC13.Location = New System.Drawing.Point(73, 362)
        Me.PIC13.Name = "PIC13"
        Me.PIC13.Size = New System.Drawing.Size(50, 50)
        Me.PIC13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC13.TabIndex = 185
        Me.PIC13.TabStop = False
        '
        'PIC12
        '
        Me.PIC12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC12.Location = New System.Drawing.Point(72, 306)
        Me.PIC12.Name = "PIC12"
        Me.PIC12.Size = New System.Drawing.Size(50, 50)
        Me.PIC12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC12.TabIndex = 184
        Me.PIC12.TabStop = False
        '
        'PIC11
        '
        Me.PIC11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC11.Location = New System.Drawing.Point(73, 250)
        Me.PIC11.Name = "PIC11"
        Me.PIC11.Size = New System.Drawing.Size(50, 50)
        Me.PIC11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC11.TabIndex = 183
        Me.PIC11.TabStop = False
        '
        'PIC10
        '
        Me.PIC10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC10.Location = New System.Drawing.Point(73, 194)
        Me.PIC10.Name = "PIC10"
        Me.PIC10.Size = New System.Drawing.Size(50, 50)
        Me.PIC10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC10.TabIndex = 182
        Me.PIC10.TabStop = False
        '
        'PIC9
        '
        Me.PIC9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC9.Location = New System.Drawing.Point(72, 139)
        Me.PIC9.Name = "PIC9"
        Me.PIC9.Size = New System.Drawing.Size(50, 50)
        Me.PIC9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC9.TabIndex = 181
        Me.PIC9.TabStop = False
        '
        'PIC8
        '
        Me.PIC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC8.Location = New System.Drawing.Point(72, 83)
        Me.PIC8.Name = "PIC8"
        Me.PIC8.Size = New System.Drawing.Size(50, 50)
        Me.PIC8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC8.TabIndex = 180
        Me.PIC8.TabStop = False
        '
        'PIC7
        '
        Me.PIC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC7.Location = New System.Drawing.Point(17, 475)
        Me.PIC7.Name = "PIC7"
        Me.PIC7.Size = New System.Drawing.Size(50, 50)
        Me.PIC7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC7.TabIndex = 179
        Me.PIC7.TabStop = False
        '
        'PIC6
        '
        Me.PIC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC6.Location = New System.Drawing.Point(17, 419)
        Me.PIC6.Name = "PIC6"
        Me.PIC6.Size = New System.Drawing.Size(50, 50)
        Me.PIC6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC6.TabIndex = 178
        Me.PIC6.TabStop = False
        '
        'PIC5
        '
        Me.PIC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC5.Location = New System.Drawing.Point(17, 362)
        Me.PIC5.Name = "PIC5"
        Me.PIC5.Size = New System.Drawing.Size(50, 50)
        Me.PIC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC5.TabIndex = 177
        Me.PIC5.TabStop = False
        '
        'PIC4
        '
        Me.PIC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC4.Location = New System.Drawing.Point(17, 306)
        Me.PIC4.Name = "PIC4"
        Me.PIC4.Size = New System.Drawing.Size(50, 50)
        Me.PIC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC4.TabIndex = 176
        Me.PIC4.TabStop = False
        '
        'PIC3
        '
        Me.PIC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC3.Location = New System.Drawing.Point(17, 250)
        Me.PIC3.Name = "PIC3"
        Me.PIC3.Size = New System.Drawing.Size(50, 50)
        Me.PIC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC3.TabIndex = 175
        Me.PIC3.TabStop = False
        '
        'PIC2
        '
        Me.PIC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC2.Location = New System.Drawing.Point(17, 194)
        Me.PIC2.Name = "PIC2"
        Me.PIC2.Size = New System.Drawing.Size(50, 50)
        Me.PIC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC2.TabIndex = 174
        Me.PIC2.TabStop = False
        '
        'PIC1
        '
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC1.Location = New System.Drawing.Point(17, 139)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(50, 50)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC1.TabIndex = 173
        Me.PIC1.TabStop = False
        '
        'PIC0
        '
        Me.PIC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC0.Location = New System.Drawing.Point(17, 83)
        Me.PIC0.Name = "PIC0"
        Me.PIC0.Size = New System.Drawing.Size(50, 50)
        Me.PIC0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC0.TabIndex = 172
        Me.PIC0.TabStop = False
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.Location = New System.Drawing.Point(14, 58)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(71, 15)
        Me.LB3.TabIndex = 171
        Me.LB3.Text = "キャラ変"
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB2.Location = New System.Drawing.Point(305, 19)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(85, 15)
        Me.LB2.TabIndex = 255
        Me.LB2.Text = "データシリアル"
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(18, 19)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(104, 15)
        Me.LB1.TabIndex = 256
        Me.LB1.Text = "ダウンロード日時"
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(597, 539)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 257
        Me.CmdUpd.Text = "実行(&U)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(491, 544)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 15)
        Me.Label6.TabIndex = 258
        Me.Label6.Text = "再ダウンロード"
        '
        'CK0
        '
        Me.CK0.AutoSize = True
        Me.CK0.Location = New System.Drawing.Point(413, 83)
        Me.CK0.Name = "CK0"
        Me.CK0.Size = New System.Drawing.Size(15, 14)
        Me.CK0.TabIndex = 259
        Me.CK0.TabStop = False
        Me.CK0.UseVisualStyleBackColor = True
        '
        'CK1
        '
        Me.CK1.AutoSize = True
        Me.CK1.Location = New System.Drawing.Point(413, 111)
        Me.CK1.Name = "CK1"
        Me.CK1.Size = New System.Drawing.Size(15, 14)
        Me.CK1.TabIndex = 260
        Me.CK1.TabStop = False
        Me.CK1.UseVisualStyleBackColor = True
        '
        'CK2
        '
        Me.CK2.AutoSize = True
        Me.CK2.Location = New System.Drawing.Point(413, 139)
        Me.CK2.Name = "CK2"
        Me.CK2.Size = New System.Drawing.Size(15, 14)
        Me.CK2.TabIndex = 261
        Me.CK2.TabStop = False
        Me.CK2.UseVisualStyleBackColor = True
        '
        'CK5
        '
        Me.CK5.AutoSize = True
        Me.CK5.Location = New System.Drawing.Point(413, 223)
        Me.CK5.Name = "CK5"
        Me.CK5.Size = New System.Drawing.Size(15, 14)
        Me.CK5.TabIndex = 264
        Me.CK5.TabStop = False
        Me.CK5.UseVisualStyleBackColor = True
        '
        'CK4
        '
        Me.CK4.AutoSize = True
        Me.CK4.Location = New System.Drawing.Point(413, 195)
        Me.CK4.Name = "CK4"
        Me.CK4.Size = New System.Drawing.Size(15, 14)
        Me.CK4.TabIndex = 263
        Me.CK4.TabStop = False
        Me.CK4.UseVisualStyleBackColor = True
        '
        'CK3
        '
        Me.CK3.AutoSize = True
        Me.CK3.Location = New System.Drawing.Point(413, 167)
        Me.CK3.Name = "CK3"
        Me.CK3.Size = New System.Drawing.Size(15, 14)
        Me.CK3.TabIndex = 262
        Me.CK3.TabStop = False
        Me.CK3.UseVisualStyleBackColor = True
        '
        'CK8
        '
        Me.CK8.AutoSize = True
        Me.CK8.Location = New System.Drawing.Point(413, 306)
        Me.CK8.Name = "CK8"
        Me.CK8.Size = New System.Drawing.Size(15, 14)
        Me.CK8.TabIndex = 267
        Me.CK8.TabStop = False
        Me.CK8.UseVisualStyleBackColor = True
        '
        'CK7
        '
        Me.CK7.AutoSize = True
        Me.CK7.Location = New System.Drawing.Point(413, 278)
        Me.CK7.Name = "CK7"
        Me.CK7.Size = New System.Drawing.Size(15, 14)
        Me.CK7.TabIndex = 266
        Me.CK7.TabStop = False
        Me.CK7.UseVisualStyleBackColor = True
        '
        'CK6
        '
        Me.CK6.AutoSize = True
        Me.CK6.Location = New System.Drawing.Point(413, 250)
        Me.CK6.Name = "CK6"
        Me.CK6.Size = New System.Drawing.Size(15, 14)
        Me.CK6.TabIndex = 265
        Me.CK6.TabStop = False
        Me.CK6.UseVisualStyleBackColor = True
        '
        'CK11
        '
        Me.CK11.AutoSize = True
        Me.CK11.Location = New System.Drawing.Point(413, 392)
        Me.CK11.Name = "CK11"
        Me.CK11.Size = New System.Drawing.Size(15, 14)
        Me.CK11.TabIndex = 270
        Me.CK11.TabStop = False
        Me.CK11.UseVisualStyleBackColor = True
        '
        'CK10
        '
        Me.CK10.AutoSize = True
        Me.CK10.Location = New System.Drawing.Point(413, 364)
        Me.CK10.Name = "CK10"
        Me.CK10.Size = New System.Drawing.Size(15, 14)
        Me.CK10.TabIndex = 269
        Me.CK10.TabStop = False
        Me.CK10.UseVisualStyleBackColor = True
        '
        'CK9
        '
        Me.CK9.AutoSize = True
        Me.CK9.Location = New System.Drawing.Point(413, 336)
        Me.CK9.Name = "CK9"
        Me.CK9.Size = New System.Drawing.Size(15, 14)
        Me.CK9.TabIndex = 268
        Me.CK9.TabStop = False
        Me.CK9.UseVisualStyleBackColor = True
        '
        'CK14
        '
        Me.CK14.AutoSize = True
        Me.CK14.Location = New System.Drawing.Point(413, 476)
        Me.CK14.Name = "CK14"
        Me.CK14.Size = New System.Drawing.Size(15, 14)
        Me.CK14.TabIndex = 273
        Me.CK14.TabStop = False
        Me.CK14.UseVisualStyleBackColor = True
        '
        'CK13
        '
        Me.CK13.AutoSize = True
        Me.CK13.Location = New System.Drawing.Point(413, 448)
        Me.CK13.Name = "CK13"
        Me.CK13.Size = New System.Drawing.Size(15, 14)
        Me.CK13.TabIndex = 272
        Me.CK13.TabStop = False
        Me.CK13.UseVisualStyleBackColor = True
        '
        'CK12
        '
        Me.CK12.AutoSize = True
        Me.CK12.Location = New System.Drawing.Point(413, 420)
        Me.CK12.Name = "CK12"
        Me.CK12.Size = New System.Drawing.Size(15, 14)
        Me.CK12.TabIndex = 271
        Me.CK12.TabStop = False
        Me.CK12.UseVisualStyleBackColor = True
        '
        'CK15
        '
        Me.CK15.AutoSize = True
        Me.CK15.Location = New System.Drawing.Point(413, 503)
        Me.CK15.Name = "CK15"
        Me.CK15.Size = New System.Drawing.Size(15, 14)
        Me.CK15.TabIndex = 274
        Me.CK15.TabStop = False
        Me.CK15.UseVisualStyleBackColor = True
        '
        'LB5
        '
        Me.LB5.AutoSize = True
        Me.LB5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB5.ForeColor = System.Drawing.Color.Green
        Me.LB5.Location = New System.Drawing.Point(18, 549)
        Me.LB5.Name = "LB5"
        Me.LB5.Size = New System.Drawing.Size(243, 15)
        Me.LB5.TabIndex = 275
        Me.LB5.Text = ">>>最新データをダウンロード中 >>> "
        Me.LB5.Visible = False
        '
        'data_dl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 576)
        Me.Controls.Add(Me.LB5)
        Me.Controls.Add(Me.CK15)
        Me.Controls.Add(Me.CK14)
        Me.Controls.Add(Me.CK13)
        Me.Controls.Add(Me.CK12)
        Me.Controls.Add(Me.CK11)
        Me.Controls.Add(Me.CK10)
        Me.Controls.Add(Me.CK9)
        Me.Controls.Add(Me.CK8)
        Me.Controls.Add(Me.CK7)
        Me.Controls.Add(Me.CK6)
        Me.Controls.Add(Me.CK5)
        Me.Controls.Add(Me.CK4)
        Me.Controls.Add(Me.CK3)
        Me.Controls.Add(Me.CK2)
        Me.Controls.Add(Me.CK1)
        Me.Controls.Add(Me.CK0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.TXX16)
        Me.Controls.Add(Me.TXX31)
        Me.Controls.Add(Me.TXX30)
        Me.Controls.Add(Me.TXX29)
        Me.Controls.Add(Me.TXX28)
        Me.Controls.Add(Me.TXX27)
        Me.Controls.Add(Me.TXX26)
        Me.Controls.Add(Me.TXX25)
        Me.Controls.Add(Me.TXX24)
        Me.Controls.Add(Me.TXX23)
        Me.Controls.Add(Me.TXX22)
        Me.Controls.Add(Me.TXX21)
        Me.Controls.Add(Me.TXX20)
        Me.Controls.Add(Me.TXX19)
        Me.Controls.Add(Me.TXX18)
        Me.Controls.Add(Me.TXX17)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXX0)
        Me.Controls.Add(Me.TXX15)
        Me.Controls.Add(Me.TXX14)
        Me.Controls.Add(Me.TXX13)
        Me.Controls.Add(Me.TXX12)
        Me.Controls.Add(Me.TXX11)
        Me.Controls.Add(Me.TXX10)
        Me.Controls.Add(Me.TXX9)
        Me.Controls.Add(Me.TXX8)
        Me.Controls.Add(Me.TXX7)
        Me.Controls.Add(Me.TXX6)
        Me.Controls.Add(Me.TXX5)
        Me.Controls.Add(Me.TXX4)
        Me.Controls.Add(Me.TXX3)
        Me.Controls.Add(Me.TXX2)
        Me.Controls.Add(Me.TXX1)
        Me.Controls.Add(Me.TXT0)
        Me.Controls.Add(Me.TXT15)
        Me.Controls.Add(Me.TXT14)
        Me.Controls.Add(Me.TXT13)
        Me.Controls.Add(Me.TXT12)
        Me.Controls.Add(Me.TXT11)
        Me.Controls.Add(Me.TXT10)
        Me.Controls.Add(Me.TXT9)
        Me.Controls.Add(Me.TXT8)
        Me.Controls.Add(Me.TXT7)
        Me.Controls.Add(Me.TXT6)
        Me.Controls.Add(Me.TXT5)
        Me.Controls.Add(Me.TXT4)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.TXT1)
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
        Me.Controls.Add(Me.LB3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "data_dl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ"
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TXX16 As TextBox
    Friend WithEvents TXX31 As TextBox
    Friend WithEvents TXX30 As TextBox
    Friend WithEvents TXX29 As TextBox
    Friend WithEvents TXX28 As TextBox
    Friend WithEvents TXX27 As TextBox
    Friend WithEvents TXX26 As TextBox
    Friend WithEvents TXX25 As TextBox
    Friend WithEvents TXX24 As TextBox
    Friend WithEvents TXX23 As TextBox
    Friend WithEvents TXX22 As TextBox
    Friend WithEvents TXX21 As TextBox
    Friend WithEvents TXX20 As TextBox
    Friend WithEvents TXX19 As TextBox
    Friend WithEvents TXX18 As TextBox
    Friend WithEvents TXX17 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TXX0 As TextBox
    Friend WithEvents TXX15 As TextBox
    Friend WithEvents TXX14 As TextBox
    Friend WithEvents TXX13 As TextBox
    Friend WithEvents TXX12 As TextBox
    Friend WithEvents TXX11 As TextBox
    Friend WithEvents TXX10 As TextBox
    Friend WithEvents TXX9 As TextBox
    Friend WithEvents TXX8 As TextBox
    Friend WithEvents TXX7 As TextBox
    Friend WithEvents TXX6 As TextBox
    Friend WithEvents TXX5 As TextBox
    Friend WithEvents TXX4 As TextBox
    Friend WithEvents TXX3 As TextBox
    Friend WithEvents TXX2 As TextBox
    Friend WithEvents TXX1 As TextBox
    Friend WithEvents TXT0 As TextBox
    Friend WithEvents TXT15 As TextBox
    Friend WithEvents TXT14 As TextBox
    Friend WithEvents TXT13 As TextBox
    Friend WithEvents TXT12 As TextBox
    Friend WithEvents TXT11 As TextBox
    Friend WithEvents TXT10 As TextBox
    Friend WithEvents TXT9 As TextBox
    Friend WithEvents TXT8 As TextBox
    Friend WithEvents TXT7 As TextBox
    Friend WithEvents TXT6 As TextBox
    Friend WithEvents TXT5 As TextBox
    Friend WithEvents TXT4 As TextBox
    Friend WithEvents TXT3 As TextBox
    Friend WithEvents TXT2 As TextBox
    Friend WithEvents TXT1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents PXC0 As PictureBox
    Friend WithEvents PXC15 As PictureBox
    Friend WithEvents PXC14 As PictureBox
    Friend WithEvents PXC13 As PictureBox
    Friend WithEvents PXC12 As PictureBox
    Friend WithEvents PXC11 As PictureBox
    Friend WithEvents PXC10 As PictureBox
    Friend WithEvents PXC9 As PictureBox
    Friend WithEvents PXC8 As PictureBox
    Friend WithEvents PXC7 As PictureBox
    Friend WithEvents PXC6 As PictureBox
    Friend WithEvents PXC5 As PictureBox
    Friend WithEvents PXC4 As PictureBox
    Friend WithEvents PXC3 As PictureBox
    Friend WithEvents PXC2 As PictureBox
    Friend WithEvents PXC1 As PictureBox
    Friend WithEvents PIC15 As PictureBox
    Friend WithEvents PIC14 As PictureBox
    Friend WithEvents PIC13 As PictureBox
    Friend WithEvents PIC12 As PictureBox
    Friend WithEvents PIC11 As PictureBox
    Friend WithEvents PIC10 As PictureBox
    Friend WithEvents PIC9 As PictureBox
    Friend WithEvents PIC8 As PictureBox
    Friend WithEvents PIC7 As PictureBox
    Friend WithEvents PIC6 As PictureBox
    Friend WithEvents PIC5 As PictureBox
    Friend WithEvents PIC4 As PictureBox
    Friend WithEvents PIC3 As PictureBox
    Friend WithEvents PIC2 As PictureBox
    Friend WithEvents PIC1 As PictureBox
    Friend WithEvents PIC0 As PictureBox
    Friend WithEvents LB3 As Label
    Friend WithEvents LB2 As Label
    Friend WithEvents LB1 As Label
    Friend WithEvents CmdUpd As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents CK0 As CheckBox
    Friend WithEvents CK1 As CheckBox
    Friend WithEvents CK2 As CheckBox
    Friend WithEvents CK5 As CheckBox
    Friend WithEvents CK4 As CheckBox
    Friend WithEvents CK3 As CheckBox
    Friend WithEvents CK8 As CheckBox
    Friend WithEvents CK7 As CheckBox
    Friend WithEvents CK6 As CheckBox
    Friend WithEvents CK11 As CheckBox
    Friend WithEvents CK10 As CheckBox
    Friend WithEvents CK9 As CheckBox
    Friend WithEvents CK14 As CheckBox
    Friend WithEvents CK13 As CheckBox
    Friend WithEvents CK12 As CheckBox
    Friend WithEvents CK15 As CheckBox
    Friend WithEvents LB5 As Label
End Class
