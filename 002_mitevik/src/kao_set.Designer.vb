<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kao_set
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
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT16 = New System.Windows.Forms.TextBox()
        Me.TXT15 = New System.Windows.Forms.TextBox()
        Me.TXT14 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TXT13 = New System.Windows.Forms.TextBox()
        Me.TXT12 = New System.Windows.Forms.TextBox()
        Me.TXT11 = New System.Windows.Forms.TextBox()
        Me.TXT10 = New System.Windows.Forms.TextBox()
        Me.TXT09 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXT08 = New System.Windows.Forms.TextBox()
        Me.TXT07 = New System.Windows.Forms.TextBox()
        Me.TXT06 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT05 = New System.Windows.Forms.TextBox()
        Me.TXT04 = New System.Windows.Forms.TextBox()
        Me.TXT03 = New System.Windows.Forms.TextBox()
        Me.TXT02 = New System.Windows.Forms.TextBox()
        Me.TXT01 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmdU = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT32 = New System.Windows.Forms.TextBox()
        Me.TXT31 = New System.Windows.Forms.TextBox()
        Me.TXT30 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TXT29 = New System.Windows.Forms.TextBox()
        Me.TXT28 = New System.Windows.Forms.TextBox()
        Me.TXT27 = New System.Windows.Forms.TextBox()
        Me.TXT26 = New System.Windows.Forms.TextBox()
        Me.TXT25 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TXT24 = New System.Windows.Forms.TextBox()
        Me.TXT23 = New System.Windows.Forms.TextBox()
        Me.TXT22 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TXT21 = New System.Windows.Forms.TextBox()
        Me.TXT20 = New System.Windows.Forms.TextBox()
        Me.TXT19 = New System.Windows.Forms.TextBox()
        Me.TXT18 = New System.Windows.Forms.TextBox()
        Me.TXT17 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(14, 435)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(38, 15)
        Me.Label13.TabIndex = 157
        Me.Label13.Text = "№16"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT16
        '
        Me.TXT16.BackColor = System.Drawing.Color.White
        Me.TXT16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT16.Location = New System.Drawing.Point(60, 436)
        Me.TXT16.Name = "TXT16"
        Me.TXT16.Size = New System.Drawing.Size(120, 22)
        Me.TXT16.TabIndex = 156
        Me.TXT16.TabStop = False
        '
        'TXT15
        '
        Me.TXT15.BackColor = System.Drawing.Color.White
        Me.TXT15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT15.Location = New System.Drawing.Point(60, 408)
        Me.TXT15.Name = "TXT15"
        Me.TXT15.Size = New System.Drawing.Size(120, 22)
        Me.TXT15.TabIndex = 153
        Me.TXT15.TabStop = False
        '
        'TXT14
        '
        Me.TXT14.BackColor = System.Drawing.Color.White
        Me.TXT14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT14.Location = New System.Drawing.Point(60, 380)
        Me.TXT14.Name = "TXT14"
        Me.TXT14.Size = New System.Drawing.Size(120, 22)
        Me.TXT14.TabIndex = 152
        Me.TXT14.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(14, 409)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(38, 15)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "№15"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(14, 380)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(38, 15)
        Me.Label15.TabIndex = 154
        Me.Label15.Text = "№14"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(14, 350)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(38, 15)
        Me.Label16.TabIndex = 151
        Me.Label16.Text = "№13"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(14, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(38, 15)
        Me.Label17.TabIndex = 150
        Me.Label17.Text = "№12"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(14, 295)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(38, 15)
        Me.Label18.TabIndex = 149
        Me.Label18.Text = "№11"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT13
        '
        Me.TXT13.BackColor = System.Drawing.Color.White
        Me.TXT13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT13.Location = New System.Drawing.Point(60, 352)
        Me.TXT13.Name = "TXT13"
        Me.TXT13.Size = New System.Drawing.Size(120, 22)
        Me.TXT13.TabIndex = 148
        Me.TXT13.TabStop = False
        '
        'TXT12
        '
        Me.TXT12.BackColor = System.Drawing.Color.White
        Me.TXT12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT12.Location = New System.Drawing.Point(60, 324)
        Me.TXT12.Name = "TXT12"
        Me.TXT12.Size = New System.Drawing.Size(120, 22)
        Me.TXT12.TabIndex = 147
        Me.TXT12.TabStop = False
        '
        'TXT11
        '
        Me.TXT11.BackColor = System.Drawing.Color.White
        Me.TXT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT11.Location = New System.Drawing.Point(60, 296)
        Me.TXT11.Name = "TXT11"
        Me.TXT11.Size = New System.Drawing.Size(120, 22)
        Me.TXT11.TabIndex = 146
        Me.TXT11.TabStop = False
        '
        'TXT10
        '
        Me.TXT10.BackColor = System.Drawing.Color.White
        Me.TXT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT10.Location = New System.Drawing.Point(60, 268)
        Me.TXT10.Name = "TXT10"
        Me.TXT10.Size = New System.Drawing.Size(120, 22)
        Me.TXT10.TabIndex = 143
        Me.TXT10.TabStop = False
        '
        'TXT09
        '
        Me.TXT09.BackColor = System.Drawing.Color.White
        Me.TXT09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT09.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT09.Location = New System.Drawing.Point(60, 240)
        Me.TXT09.Name = "TXT09"
        Me.TXT09.Size = New System.Drawing.Size(120, 22)
        Me.TXT09.TabIndex = 142
        Me.TXT09.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(14, 269)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(38, 15)
        Me.Label19.TabIndex = 145
        Me.Label19.Text = "№10"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(14, 240)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(30, 15)
        Me.Label20.TabIndex = 144
        Me.Label20.Text = "№9"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(14, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(30, 15)
        Me.Label8.TabIndex = 141
        Me.Label8.Text = "№8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT08
        '
        Me.TXT08.BackColor = System.Drawing.Color.White
        Me.TXT08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT08.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT08.Location = New System.Drawing.Point(60, 212)
        Me.TXT08.Name = "TXT08"
        Me.TXT08.Size = New System.Drawing.Size(120, 22)
        Me.TXT08.TabIndex = 140
        Me.TXT08.TabStop = False
        '
        'TXT07
        '
        Me.TXT07.BackColor = System.Drawing.Color.White
        Me.TXT07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT07.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT07.Location = New System.Drawing.Point(60, 184)
        Me.TXT07.Name = "TXT07"
        Me.TXT07.Size = New System.Drawing.Size(120, 22)
        Me.TXT07.TabIndex = 137
        Me.TXT07.TabStop = False
        '
        'TXT06
        '
        Me.TXT06.BackColor = System.Drawing.Color.White
        Me.TXT06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT06.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT06.Location = New System.Drawing.Point(60, 156)
        Me.TXT06.Name = "TXT06"
        Me.TXT06.Size = New System.Drawing.Size(120, 22)
        Me.TXT06.TabIndex = 136
        Me.TXT06.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(14, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(30, 15)
        Me.Label9.TabIndex = 139
        Me.Label9.Text = "№7"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AllowDrop = True
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(14, 156)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(30, 15)
        Me.Label10.TabIndex = 138
        Me.Label10.Text = "№6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(14, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(30, 15)
        Me.Label5.TabIndex = 135
        Me.Label5.Text = "№5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "№4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(30, 15)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "№3"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT05
        '
        Me.TXT05.BackColor = System.Drawing.Color.White
        Me.TXT05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT05.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT05.Location = New System.Drawing.Point(60, 128)
        Me.TXT05.Name = "TXT05"
        Me.TXT05.Size = New System.Drawing.Size(120, 22)
        Me.TXT05.TabIndex = 132
        Me.TXT05.TabStop = False
        '
        'TXT04
        '
        Me.TXT04.BackColor = System.Drawing.Color.White
        Me.TXT04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT04.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT04.Location = New System.Drawing.Point(60, 100)
        Me.TXT04.Name = "TXT04"
        Me.TXT04.Size = New System.Drawing.Size(120, 22)
        Me.TXT04.TabIndex = 131
        Me.TXT04.TabStop = False
        '
        'TXT03
        '
        Me.TXT03.BackColor = System.Drawing.Color.White
        Me.TXT03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT03.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT03.Location = New System.Drawing.Point(60, 72)
        Me.TXT03.Name = "TXT03"
        Me.TXT03.Size = New System.Drawing.Size(120, 22)
        Me.TXT03.TabIndex = 130
        Me.TXT03.TabStop = False
        '
        'TXT02
        '
        Me.TXT02.BackColor = System.Drawing.Color.White
        Me.TXT02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT02.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT02.Location = New System.Drawing.Point(60, 44)
        Me.TXT02.Name = "TXT02"
        Me.TXT02.Size = New System.Drawing.Size(120, 22)
        Me.TXT02.TabIndex = 127
        Me.TXT02.TabStop = False
        '
        'TXT01
        '
        Me.TXT01.BackColor = System.Drawing.Color.White
        Me.TXT01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT01.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT01.Location = New System.Drawing.Point(60, 16)
        Me.TXT01.Name = "TXT01"
        Me.TXT01.Size = New System.Drawing.Size(120, 22)
        Me.TXT01.TabIndex = 126
        Me.TXT01.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(30, 15)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "№2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(30, 15)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "№1"
        '
        'CmdU
        '
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(265, 478)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(88, 25)
        Me.CmdU.TabIndex = 158
        Me.CmdU.Text = "登録(&U)"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(187, 435)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.TabIndex = 190
        Me.Label6.Text = "№32"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT32
        '
        Me.TXT32.BackColor = System.Drawing.Color.White
        Me.TXT32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT32.Location = New System.Drawing.Point(233, 436)
        Me.TXT32.Name = "TXT32"
        Me.TXT32.Size = New System.Drawing.Size(120, 22)
        Me.TXT32.TabIndex = 189
        Me.TXT32.TabStop = False
        '
        'TXT31
        '
        Me.TXT31.BackColor = System.Drawing.Color.White
        Me.TXT31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT31.Location = New System.Drawing.Point(233, 408)
        Me.TXT31.Name = "TXT31"
        Me.TXT31.Size = New System.Drawing.Size(120, 22)
        Me.TXT31.TabIndex = 186
        Me.TXT31.TabStop = False
        '
        'TXT30
        '
        Me.TXT30.BackColor = System.Drawing.Color.White
        Me.TXT30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT30.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT30.Location = New System.Drawing.Point(233, 380)
        Me.TXT30.Name = "TXT30"
        Me.TXT30.Size = New System.Drawing.Size(120, 22)
        Me.TXT30.TabIndex = 185
        Me.TXT30.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(187, 409)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "№31"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(187, 380)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(38, 15)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "№30"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(187, 350)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(38, 15)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "№29"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(187, 322)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.TabIndex = 183
        Me.Label21.Text = "№28"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(187, 295)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(38, 15)
        Me.Label22.TabIndex = 182
        Me.Label22.Text = "№27"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT29
        '
        Me.TXT29.BackColor = System.Drawing.Color.White
        Me.TXT29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT29.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT29.Location = New System.Drawing.Point(233, 352)
        Me.TXT29.Name = "TXT29"
        Me.TXT29.Size = New System.Drawing.Size(120, 22)
        Me.TXT29.TabIndex = 181
        Me.TXT29.TabStop = False
        '
        'TXT28
        '
        Me.TXT28.BackColor = System.Drawing.Color.White
        Me.TXT28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT28.Location = New System.Drawing.Point(233, 324)
        Me.TXT28.Name = "TXT28"
        Me.TXT28.Size = New System.Drawing.Size(120, 22)
        Me.TXT28.TabIndex = 180
        Me.TXT28.TabStop = False
        '
        'TXT27
        '
        Me.TXT27.BackColor = System.Drawing.Color.White
        Me.TXT27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT27.Location = New System.Drawing.Point(233, 296)
        Me.TXT27.Name = "TXT27"
        Me.TXT27.Size = New System.Drawing.Size(120, 22)
        Me.TXT27.TabIndex = 179
        Me.TXT27.TabStop = False
        '
        'TXT26
        '
        Me.TXT26.BackColor = System.Drawing.Color.White
        Me.TXT26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT26.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT26.Location = New System.Drawing.Point(233, 268)
        Me.TXT26.Name = "TXT26"
        Me.TXT26.Size = New System.Drawing.Size(120, 22)
        Me.TXT26.TabIndex = 176
        Me.TXT26.TabStop = False
        '
        'TXT25
        '
        Me.TXT25.BackColor = System.Drawing.Color.White
        Me.TXT25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT25.Location = New System.Drawing.Point(233, 240)
        Me.TXT25.Name = "TXT25"
        Me.TXT25.Size = New System.Drawing.Size(120, 22)
        Me.TXT25.TabIndex = 175
        Me.TXT25.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(187, 269)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(38, 15)
        Me.Label23.TabIndex = 178
        Me.Label23.Text = "№26"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(187, 240)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(38, 15)
        Me.Label24.TabIndex = 177
        Me.Label24.Text = "№25"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(187, 212)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(38, 15)
        Me.Label25.TabIndex = 174
        Me.Label25.Text = "№24"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT24
        '
        Me.TXT24.BackColor = System.Drawing.Color.White
        Me.TXT24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT24.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT24.Location = New System.Drawing.Point(233, 212)
        Me.TXT24.Name = "TXT24"
        Me.TXT24.Size = New System.Drawing.Size(120, 22)
        Me.TXT24.TabIndex = 173
        Me.TXT24.TabStop = False
        '
        'TXT23
        '
        Me.TXT23.BackColor = System.Drawing.Color.White
        Me.TXT23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT23.Location = New System.Drawing.Point(233, 184)
        Me.TXT23.Name = "TXT23"
        Me.TXT23.Size = New System.Drawing.Size(120, 22)
        Me.TXT23.TabIndex = 170
        Me.TXT23.TabStop = False
        '
        'TXT22
        '
        Me.TXT22.BackColor = System.Drawing.Color.White
        Me.TXT22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT22.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT22.Location = New System.Drawing.Point(233, 156)
        Me.TXT22.Name = "TXT22"
        Me.TXT22.Size = New System.Drawing.Size(120, 22)
        Me.TXT22.TabIndex = 169
        Me.TXT22.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(187, 184)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(38, 15)
        Me.Label26.TabIndex = 172
        Me.Label26.Text = "№23"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.AllowDrop = True
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(187, 156)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(38, 15)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "№22"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(187, 128)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(38, 15)
        Me.Label28.TabIndex = 168
        Me.Label28.Text = "№21"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(187, 100)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(38, 15)
        Me.Label29.TabIndex = 167
        Me.Label29.Text = "№20"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(187, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(38, 15)
        Me.Label30.TabIndex = 166
        Me.Label30.Text = "№19"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT21
        '
        Me.TXT21.BackColor = System.Drawing.Color.White
        Me.TXT21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT21.Location = New System.Drawing.Point(233, 128)
        Me.TXT21.Name = "TXT21"
        Me.TXT21.Size = New System.Drawing.Size(120, 22)
        Me.TXT21.TabIndex = 165
        Me.TXT21.TabStop = False
        '
        'TXT20
        '
        Me.TXT20.BackColor = System.Drawing.Color.White
        Me.TXT20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT20.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT20.Location = New System.Drawing.Point(233, 100)
        Me.TXT20.Name = "TXT20"
        Me.TXT20.Size = New System.Drawing.Size(120, 22)
        Me.TXT20.TabIndex = 164
        Me.TXT20.TabStop = False
        '
        'TXT19
        '
        Me.TXT19.BackColor = System.Drawing.Color.White
        Me.TXT19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT19.Location = New System.Drawing.Point(233, 72)
        Me.TXT19.Name = "TXT19"
        Me.TXT19.Size = New System.Drawing.Size(120, 22)
        Me.TXT19.TabIndex = 163
        Me.TXT19.TabStop = False
        '
        'TXT18
        '
        Me.TXT18.BackColor = System.Drawing.Color.White
        Me.TXT18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT18.Location = New System.Drawing.Point(233, 44)
        Me.TXT18.Name = "TXT18"
        Me.TXT18.Size = New System.Drawing.Size(120, 22)
        Me.TXT18.TabIndex = 160
        Me.TXT18.TabStop = False
        '
        'TXT17
        '
        Me.TXT17.BackColor = System.Drawing.Color.White
        Me.TXT17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT17.Location = New System.Drawing.Point(233, 16)
        Me.TXT17.Name = "TXT17"
        Me.TXT17.Size = New System.Drawing.Size(120, 22)
        Me.TXT17.TabIndex = 159
        Me.TXT17.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(187, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(38, 15)
        Me.Label31.TabIndex = 162
        Me.Label31.Text = "№18"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(187, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(38, 15)
        Me.Label32.TabIndex = 161
        Me.Label32.Text = "№17"
        '
        'kao_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 515)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TXT32)
        Me.Controls.Add(Me.TXT31)
        Me.Controls.Add(Me.TXT30)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TXT29)
        Me.Controls.Add(Me.TXT28)
        Me.Controls.Add(Me.TXT27)
        Me.Controls.Add(Me.TXT26)
        Me.Controls.Add(Me.TXT25)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TXT24)
        Me.Controls.Add(Me.TXT23)
        Me.Controls.Add(Me.TXT22)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TXT21)
        Me.Controls.Add(Me.TXT20)
        Me.Controls.Add(Me.TXT19)
        Me.Controls.Add(Me.TXT18)
        Me.Controls.Add(Me.TXT17)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.CmdU)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TXT16)
        Me.Controls.Add(Me.TXT15)
        Me.Controls.Add(Me.TXT14)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TXT13)
        Me.Controls.Add(Me.TXT12)
        Me.Controls.Add(Me.TXT11)
        Me.Controls.Add(Me.TXT10)
        Me.Controls.Add(Me.TXT09)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TXT08)
        Me.Controls.Add(Me.TXT07)
        Me.Controls.Add(Me.TXT06)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXT05)
        Me.Controls.Add(Me.TXT04)
        Me.Controls.Add(Me.TXT03)
        Me.Controls.Add(Me.TXT02)
        Me.Controls.Add(Me.TXT01)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kao_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "顔文字"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TXT16 As System.Windows.Forms.TextBox
    Friend WithEvents TXT15 As System.Windows.Forms.TextBox
    Friend WithEvents TXT14 As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TXT13 As System.Windows.Forms.TextBox
    Friend WithEvents TXT12 As System.Windows.Forms.TextBox
    Friend WithEvents TXT11 As System.Windows.Forms.TextBox
    Friend WithEvents TXT10 As System.Windows.Forms.TextBox
    Friend WithEvents TXT09 As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TXT08 As System.Windows.Forms.TextBox
    Friend WithEvents TXT07 As System.Windows.Forms.TextBox
    Friend WithEvents TXT06 As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT05 As System.Windows.Forms.TextBox
    Friend WithEvents TXT04 As System.Windows.Forms.TextBox
    Friend WithEvents TXT03 As System.Windows.Forms.TextBox
    Friend WithEvents TXT02 As System.Windows.Forms.TextBox
    Friend WithEvents TXT01 As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdU As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXT32 As System.Windows.Forms.TextBox
    Friend WithEvents TXT31 As System.Windows.Forms.TextBox
    Friend WithEvents TXT30 As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TXT29 As System.Windows.Forms.TextBox
    Friend WithEvents TXT28 As System.Windows.Forms.TextBox
    Friend WithEvents TXT27 As System.Windows.Forms.TextBox
    Friend WithEvents TXT26 As System.Windows.Forms.TextBox
    Friend WithEvents TXT25 As System.Windows.Forms.TextBox
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TXT24 As System.Windows.Forms.TextBox
    Friend WithEvents TXT23 As System.Windows.Forms.TextBox
    Friend WithEvents TXT22 As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TXT21 As System.Windows.Forms.TextBox
    Friend WithEvents TXT20 As System.Windows.Forms.TextBox
    Friend WithEvents TXT19 As System.Windows.Forms.TextBox
    Friend WithEvents TXT18 As System.Windows.Forms.TextBox
    Friend WithEvents TXT17 As System.Windows.Forms.TextBox
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
End Class
