<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class talk_set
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
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT01 = New System.Windows.Forms.TextBox()
        Me.FNM01 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT02 = New System.Windows.Forms.TextBox()
        Me.FNM02 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT03 = New System.Windows.Forms.TextBox()
        Me.FNM03 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT04 = New System.Windows.Forms.TextBox()
        Me.FNM04 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT05 = New System.Windows.Forms.TextBox()
        Me.FNM05 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT06 = New System.Windows.Forms.TextBox()
        Me.FNM06 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT07 = New System.Windows.Forms.TextBox()
        Me.FNM07 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXT08 = New System.Windows.Forms.TextBox()
        Me.FNM08 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT09 = New System.Windows.Forms.TextBox()
        Me.FNM09 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT10 = New System.Windows.Forms.TextBox()
        Me.FNM10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXT11 = New System.Windows.Forms.TextBox()
        Me.FNM11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXT12 = New System.Windows.Forms.TextBox()
        Me.FNM12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT13 = New System.Windows.Forms.TextBox()
        Me.FNM13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT14 = New System.Windows.Forms.TextBox()
        Me.FNM14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TXT15 = New System.Windows.Forms.TextBox()
        Me.FNM15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TXT16 = New System.Windows.Forms.TextBox()
        Me.FNM16 = New System.Windows.Forms.Label()
        Me.CmdS = New System.Windows.Forms.Button()
        Me.CmdR = New System.Windows.Forms.Button()
        Me.CmdClr = New System.Windows.Forms.Button()
        Me.CmdU = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(60, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 15)
        Me.Label17.Text = "テキスト"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(225, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(225, 15)
        Me.Label18.Text = "音声ファイル（クリックして選択）"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.Text = "№1"
        '
        'TXT01
        '
        Me.TXT01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT01.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT01.Location = New System.Drawing.Point(60, 32)
        Me.TXT01.Name = "TXT01"
        Me.TXT01.Size = New System.Drawing.Size(155, 22)
        Me.TXT01.TabIndex = 0
        '
        'FNM01
        '
        Me.FNM01.BackColor = System.Drawing.Color.White
        Me.FNM01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM01.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM01.Location = New System.Drawing.Point(225, 32)
        Me.FNM01.Name = "FNM01"
        Me.FNM01.Size = New System.Drawing.Size(370, 22)
        Me.FNM01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 15)
        Me.Label2.Text = "№2"
        '
        'TXT02
        '
        Me.TXT02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT02.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT02.Location = New System.Drawing.Point(60, 59)
        Me.TXT02.Name = "TXT02"
        Me.TXT02.Size = New System.Drawing.Size(155, 22)
        Me.TXT02.TabIndex = 1
        '
        'FNM02
        '
        Me.FNM02.BackColor = System.Drawing.Color.White
        Me.FNM02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM02.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM02.Location = New System.Drawing.Point(225, 59)
        Me.FNM02.Name = "FNM02"
        Me.FNM02.Size = New System.Drawing.Size(370, 22)
        Me.FNM02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.Text = "№3"
        '
        'TXT03
        '
        Me.TXT03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT03.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT03.Location = New System.Drawing.Point(60, 86)
        Me.TXT03.Name = "TXT03"
        Me.TXT03.Size = New System.Drawing.Size(155, 22)
        Me.TXT03.TabIndex = 2
        '
        'FNM03
        '
        Me.FNM03.BackColor = System.Drawing.Color.White
        Me.FNM03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM03.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM03.Location = New System.Drawing.Point(225, 86)
        Me.FNM03.Name = "FNM03"
        Me.FNM03.Size = New System.Drawing.Size(370, 22)
        Me.FNM03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 15)
        Me.Label4.Text = "№4"
        '
        'TXT04
        '
        Me.TXT04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT04.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT04.Location = New System.Drawing.Point(60, 113)
        Me.TXT04.Name = "TXT04"
        Me.TXT04.Size = New System.Drawing.Size(155, 22)
        Me.TXT04.TabIndex = 3
        '
        'FNM04
        '
        Me.FNM04.BackColor = System.Drawing.Color.White
        Me.FNM04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM04.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM04.Location = New System.Drawing.Point(225, 113)
        Me.FNM04.Name = "FNM04"
        Me.FNM04.Size = New System.Drawing.Size(370, 22)
        Me.FNM04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 15)
        Me.Label5.Text = "№5"
        '
        'TXT05
        '
        Me.TXT05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT05.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT05.Location = New System.Drawing.Point(60, 140)
        Me.TXT05.Name = "TXT05"
        Me.TXT05.Size = New System.Drawing.Size(155, 22)
        Me.TXT05.TabIndex = 4
        '
        'FNM05
        '
        Me.FNM05.BackColor = System.Drawing.Color.White
        Me.FNM05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM05.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM05.Location = New System.Drawing.Point(225, 140)
        Me.FNM05.Name = "FNM05"
        Me.FNM05.Size = New System.Drawing.Size(370, 22)
        Me.FNM05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.Text = "№6"
        '
        'TXT06
        '
        Me.TXT06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT06.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT06.Location = New System.Drawing.Point(60, 167)
        Me.TXT06.Name = "TXT06"
        Me.TXT06.Size = New System.Drawing.Size(155, 22)
        Me.TXT06.TabIndex = 5
        '
        'FNM06
        '
        Me.FNM06.BackColor = System.Drawing.Color.White
        Me.FNM06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM06.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM06.Location = New System.Drawing.Point(225, 167)
        Me.FNM06.Name = "FNM06"
        Me.FNM06.Size = New System.Drawing.Size(370, 22)
        Me.FNM06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.Text = "№7"
        '
        'TXT07
        '
        Me.TXT07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT07.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT07.Location = New System.Drawing.Point(60, 194)
        Me.TXT07.Name = "TXT07"
        Me.TXT07.Size = New System.Drawing.Size(155, 22)
        Me.TXT07.TabIndex = 6
        '
        'FNM07
        '
        Me.FNM07.BackColor = System.Drawing.Color.White
        Me.FNM07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM07.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM07.Location = New System.Drawing.Point(225, 194)
        Me.FNM07.Name = "FNM07"
        Me.FNM07.Size = New System.Drawing.Size(370, 22)
        Me.FNM07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.Text = "№8"
        '
        'TXT08
        '
        Me.TXT08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT08.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT08.Location = New System.Drawing.Point(60, 221)
        Me.TXT08.Name = "TXT08"
        Me.TXT08.Size = New System.Drawing.Size(155, 22)
        Me.TXT08.TabIndex = 7
        '
        'FNM08
        '
        Me.FNM08.BackColor = System.Drawing.Color.White
        Me.FNM08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM08.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM08.Location = New System.Drawing.Point(225, 221)
        Me.FNM08.Name = "FNM08"
        Me.FNM08.Size = New System.Drawing.Size(370, 22)
        Me.FNM08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 15)
        Me.Label9.Text = "№9"
        '
        'TXT09
        '
        Me.TXT09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT09.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT09.Location = New System.Drawing.Point(60, 248)
        Me.TXT09.Name = "TXT09"
        Me.TXT09.Size = New System.Drawing.Size(155, 22)
        Me.TXT09.TabIndex = 8
        '
        'FNM09
        '
        Me.FNM09.BackColor = System.Drawing.Color.White
        Me.FNM09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM09.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM09.Location = New System.Drawing.Point(225, 248)
        Me.FNM09.Name = "FNM09"
        Me.FNM09.Size = New System.Drawing.Size(370, 22)
        Me.FNM09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 278)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.Text = "№10"
        '
        'TXT10
        '
        Me.TXT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT10.Location = New System.Drawing.Point(60, 275)
        Me.TXT10.Name = "TXT10"
        Me.TXT10.Size = New System.Drawing.Size(155, 22)
        Me.TXT10.TabIndex = 9
        '
        'FNM10
        '
        Me.FNM10.BackColor = System.Drawing.Color.White
        Me.FNM10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM10.Location = New System.Drawing.Point(225, 275)
        Me.FNM10.Name = "FNM10"
        Me.FNM10.Size = New System.Drawing.Size(370, 22)
        Me.FNM10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 305)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 15)
        Me.Label11.Text = "№11"
        '
        'TXT11
        '
        Me.TXT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT11.Location = New System.Drawing.Point(60, 302)
        Me.TXT11.Name = "TXT11"
        Me.TXT11.Size = New System.Drawing.Size(155, 22)
        Me.TXT11.TabIndex = 10
        '
        'FNM11
        '
        Me.FNM11.BackColor = System.Drawing.Color.White
        Me.FNM11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM11.Location = New System.Drawing.Point(225, 302)
        Me.FNM11.Name = "FNM11"
        Me.FNM11.Size = New System.Drawing.Size(370, 22)
        Me.FNM11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 332)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 15)
        Me.Label12.Text = "№12"
        '
        'TXT12
        '
        Me.TXT12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT12.Location = New System.Drawing.Point(60, 329)
        Me.TXT12.Name = "TXT12"
        Me.TXT12.Size = New System.Drawing.Size(155, 22)
        Me.TXT12.TabIndex = 11
        '
        'FNM12
        '
        Me.FNM12.BackColor = System.Drawing.Color.White
        Me.FNM12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM12.Location = New System.Drawing.Point(225, 329)
        Me.FNM12.Name = "FNM12"
        Me.FNM12.Size = New System.Drawing.Size(370, 22)
        Me.FNM12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(14, 359)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 15)
        Me.Label13.Text = "№13"
        '
        'TXT13
        '
        Me.TXT13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT13.Location = New System.Drawing.Point(60, 356)
        Me.TXT13.Name = "TXT13"
        Me.TXT13.Size = New System.Drawing.Size(155, 22)
        Me.TXT13.TabIndex = 12
        '
        'FNM13
        '
        Me.FNM13.BackColor = System.Drawing.Color.White
        Me.FNM13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM13.Location = New System.Drawing.Point(225, 356)
        Me.FNM13.Name = "FNM13"
        Me.FNM13.Size = New System.Drawing.Size(370, 22)
        Me.FNM13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(14, 386)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 15)
        Me.Label14.Text = "№14"
        '
        'TXT14
        '
        Me.TXT14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT14.Location = New System.Drawing.Point(60, 383)
        Me.TXT14.Name = "TXT14"
        Me.TXT14.Size = New System.Drawing.Size(155, 22)
        Me.TXT14.TabIndex = 13
        '
        'FNM14
        '
        Me.FNM14.BackColor = System.Drawing.Color.White
        Me.FNM14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM14.Location = New System.Drawing.Point(225, 383)
        Me.FNM14.Name = "FNM14"
        Me.FNM14.Size = New System.Drawing.Size(370, 22)
        Me.FNM14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 413)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 15)
        Me.Label15.Text = "№15"
        '
        'TXT15
        '
        Me.TXT15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT15.Location = New System.Drawing.Point(60, 410)
        Me.TXT15.Name = "TXT15"
        Me.TXT15.Size = New System.Drawing.Size(155, 22)
        Me.TXT15.TabIndex = 14
        '
        'FNM15
        '
        Me.FNM15.BackColor = System.Drawing.Color.White
        Me.FNM15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM15.Location = New System.Drawing.Point(225, 410)
        Me.FNM15.Name = "FNM15"
        Me.FNM15.Size = New System.Drawing.Size(370, 22)
        Me.FNM15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(14, 440)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 15)
        Me.Label16.Text = "№16"
        '
        'TXT16
        '
        Me.TXT16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT16.Location = New System.Drawing.Point(60, 437)
        Me.TXT16.Name = "TXT16"
        Me.TXT16.Size = New System.Drawing.Size(155, 22)
        Me.TXT16.TabIndex = 15
        '
        'FNM16
        '
        Me.FNM16.BackColor = System.Drawing.Color.White
        Me.FNM16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FNM16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNM16.Location = New System.Drawing.Point(225, 437)
        Me.FNM16.Name = "FNM16"
        Me.FNM16.Size = New System.Drawing.Size(370, 22)
        Me.FNM16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdS
        '
        Me.CmdS.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdS.Location = New System.Drawing.Point(608, 32)
        Me.CmdS.Name = "CmdS"
        Me.CmdS.Size = New System.Drawing.Size(100, 25)
        Me.CmdS.TabIndex = 16
        Me.CmdS.Text = "音声設定(&S)"
        Me.CmdS.UseVisualStyleBackColor = True
        '
        'CmdR
        '
        Me.CmdR.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdR.Location = New System.Drawing.Point(608, 63)
        Me.CmdR.Name = "CmdR"
        Me.CmdR.Size = New System.Drawing.Size(100, 25)
        Me.CmdR.TabIndex = 17
        Me.CmdR.Text = "録音(&R)"
        Me.CmdR.UseVisualStyleBackColor = True
        '
        'CmdClr
        '
        Me.CmdClr.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdClr.Location = New System.Drawing.Point(608, 94)
        Me.CmdClr.Name = "CmdClr"
        Me.CmdClr.Size = New System.Drawing.Size(100, 25)
        Me.CmdClr.TabIndex = 18
        Me.CmdClr.Text = "音声ｸﾘｱ(&E)"
        Me.CmdClr.UseVisualStyleBackColor = True
        '
        'CmdU
        '
        Me.CmdU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdU.Location = New System.Drawing.Point(608, 434)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(100, 25)
        Me.CmdU.TabIndex = 19
        Me.CmdU.Text = "登録(&U)"
        Me.CmdU.UseVisualStyleBackColor = True
        '
        'talk_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 475)
        Me.Controls.Add(Me.CmdU)
        Me.Controls.Add(Me.CmdClr)
        Me.Controls.Add(Me.CmdR)
        Me.Controls.Add(Me.CmdS)
        Me.Controls.Add(Me.FNM16)
        Me.Controls.Add(Me.TXT16)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.FNM15)
        Me.Controls.Add(Me.TXT15)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.FNM14)
        Me.Controls.Add(Me.TXT14)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.FNM13)
        Me.Controls.Add(Me.TXT13)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.FNM12)
        Me.Controls.Add(Me.TXT12)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.FNM11)
        Me.Controls.Add(Me.TXT11)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.FNM10)
        Me.Controls.Add(Me.TXT10)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.FNM09)
        Me.Controls.Add(Me.TXT09)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.FNM08)
        Me.Controls.Add(Me.TXT08)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.FNM07)
        Me.Controls.Add(Me.TXT07)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.FNM06)
        Me.Controls.Add(Me.TXT06)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.FNM05)
        Me.Controls.Add(Me.TXT05)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FNM04)
        Me.Controls.Add(Me.TXT04)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FNM03)
        Me.Controls.Add(Me.TXT03)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FNM02)
        Me.Controls.Add(Me.TXT02)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FNM01)
        Me.Controls.Add(Me.TXT01)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "talk_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "トーク設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TXT01 As TextBox
    Friend WithEvents FNM01 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TXT02 As TextBox
    Friend WithEvents FNM02 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TXT03 As TextBox
    Friend WithEvents FNM03 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TXT04 As TextBox
    Friend WithEvents FNM04 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TXT05 As TextBox
    Friend WithEvents FNM05 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TXT06 As TextBox
    Friend WithEvents FNM06 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TXT07 As TextBox
    Friend WithEvents FNM07 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents TXT08 As TextBox
    Friend WithEvents FNM08 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TXT09 As TextBox
    Friend WithEvents FNM09 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents TXT10 As TextBox
    Friend WithEvents FNM10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TXT11 As TextBox
    Friend WithEvents FNM11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TXT12 As TextBox
    Friend WithEvents FNM12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents TXT13 As TextBox
    Friend WithEvents FNM13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TXT14 As TextBox
    Friend WithEvents FNM14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TXT15 As TextBox
    Friend WithEvents FNM15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TXT16 As TextBox
    Friend WithEvents FNM16 As Label
    Friend WithEvents CmdS As Button
    Friend WithEvents CmdR As Button
    Friend WithEvents CmdClr As Button
    Friend WithEvents CmdU As Button
End Class
