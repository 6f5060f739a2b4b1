Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheqSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private pictureBox7 As System.Windows.Forms.PictureBox
    Private pictureBox6 As System.Windows.Forms.PictureBox
    Private pictureBox5 As System.Windows.Forms.PictureBox
    Private pictureBox4 As System.Windows.Forms.PictureBox
    Private CMB_AmountStringType As System.Windows.Forms.ComboBox
    Private label5 As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private BTN_Save As System.Windows.Forms.Button
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private LBL_SampleString As System.Windows.Forms.Label
    Private TXT_Char As System.Windows.Forms.TextBox
    Private label1 As System.Windows.Forms.Label
    Private CMB_Font As System.Windows.Forms.ComboBox
    Private CMB_Size As System.Windows.Forms.ComboBox
    Private label2 As System.Windows.Forms.Label
    Private CH_Bold As System.Windows.Forms.CheckBox
    Private CH_Support As System.Windows.Forms.CheckBox
    Private timer1 As System.Windows.Forms.Timer
    Private BTN_Cancel As System.Windows.Forms.Button
    Private label4 As System.Windows.Forms.Label
    Private CMB_SizeNumber As System.Windows.Forms.ComboBox
    Private CMB_FontNumber As System.Windows.Forms.ComboBox
    Private label6 As System.Windows.Forms.Label
    Private LBL_SampleNumber As System.Windows.Forms.Label
    Private CH_BoldNumber As System.Windows.Forms.CheckBox
    Private label8 As System.Windows.Forms.Label
    Private label9 As System.Windows.Forms.Label
    Private LBL_Reset As System.Windows.Forms.LinkLabel
    Private CH_PrintLAtin As System.Windows.Forms.CheckBox

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmCheqSetting))
        Me.pictureBox7 = New System.Windows.Forms.PictureBox()
        Me.pictureBox6 = New System.Windows.Forms.PictureBox()
        Me.pictureBox5 = New System.Windows.Forms.PictureBox()
        Me.pictureBox4 = New System.Windows.Forms.PictureBox()
        Me.CMB_AmountStringType = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.BTN_Save = New System.Windows.Forms.Button()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.LBL_SampleString = New System.Windows.Forms.Label()
        Me.TXT_Char = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.CMB_Font = New System.Windows.Forms.ComboBox()
        Me.CMB_Size = New System.Windows.Forms.ComboBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.CH_Bold = New System.Windows.Forms.CheckBox()
        Me.CH_Support = New System.Windows.Forms.CheckBox()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BTN_Cancel = New System.Windows.Forms.Button()
        Me.label4 = New System.Windows.Forms.Label()
        Me.CMB_SizeNumber = New System.Windows.Forms.ComboBox()
        Me.CMB_FontNumber = New System.Windows.Forms.ComboBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.LBL_SampleNumber = New System.Windows.Forms.Label()
        Me.CH_BoldNumber = New System.Windows.Forms.CheckBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.LBL_Reset = New System.Windows.Forms.LinkLabel()
        Me.CH_PrintLAtin = New System.Windows.Forms.CheckBox()
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureBox7
        '
        Me.pictureBox7.BackColor = System.Drawing.Color.Purple
        Me.pictureBox7.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictureBox7.Location = New System.Drawing.Point(0, 5)
        Me.pictureBox7.Name = "pictureBox7"
        Me.pictureBox7.Size = New System.Drawing.Size(5, 554)
        Me.pictureBox7.TabIndex = 23
        Me.pictureBox7.TabStop = False
        '
        'pictureBox6
        '
        Me.pictureBox6.BackColor = System.Drawing.Color.Purple
        Me.pictureBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.pictureBox6.Location = New System.Drawing.Point(694, 5)
        Me.pictureBox6.Name = "pictureBox6"
        Me.pictureBox6.Size = New System.Drawing.Size(5, 554)
        Me.pictureBox6.TabIndex = 22
        Me.pictureBox6.TabStop = False
        '
        'pictureBox5
        '
        Me.pictureBox5.BackColor = System.Drawing.Color.Purple
        Me.pictureBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pictureBox5.Location = New System.Drawing.Point(0, 559)
        Me.pictureBox5.Name = "pictureBox5"
        Me.pictureBox5.Size = New System.Drawing.Size(699, 5)
        Me.pictureBox5.TabIndex = 21
        Me.pictureBox5.TabStop = False
        '
        'pictureBox4
        '
        Me.pictureBox4.BackColor = System.Drawing.Color.DarkOrange
        Me.pictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.pictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.pictureBox4.Name = "pictureBox4"
        Me.pictureBox4.Size = New System.Drawing.Size(699, 5)
        Me.pictureBox4.TabIndex = 20
        Me.pictureBox4.TabStop = False
        '
        'CMB_AmountStringType
        '
        Me.CMB_AmountStringType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_AmountStringType.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_AmountStringType.ForeColor = System.Drawing.Color.Purple
        Me.CMB_AmountStringType.FormattingEnabled = True
        Me.CMB_AmountStringType.Items.AddRange(New Object() {"فقط ریال", "فقط تومان", "ریال معادل تومان", "تومان معادل ریال"})
        Me.CMB_AmountStringType.Location = New System.Drawing.Point(367, 97)
        Me.CMB_AmountStringType.Name = "CMB_AmountStringType"
        Me.CMB_AmountStringType.Size = New System.Drawing.Size(169, 37)
        Me.CMB_AmountStringType.TabIndex = 25
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.BackColor = System.Drawing.Color.Transparent
        Me.label5.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label5.ForeColor = System.Drawing.Color.Purple
        Me.label5.Location = New System.Drawing.Point(560, 100)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(90, 29)
        Me.label5.TabIndex = 24
        Me.label5.Text = "قالب مبلغ :"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label3.ForeColor = System.Drawing.Color.Purple
        Me.label3.Location = New System.Drawing.Point(230, 100)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(95, 29)
        Me.label3.TabIndex = 30
        Me.label3.Text = "فضای خالی :"
        '
        'BTN_Save
        '
        Me.BTN_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Save.BackColor = System.Drawing.Color.Purple
        Me.BTN_Save.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTN_Save.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.BTN_Save.ForeColor = System.Drawing.Color.White
        Me.BTN_Save.Location = New System.Drawing.Point(34, 500)
        Me.BTN_Save.Name = "BTN_Save"
        Me.BTN_Save.Size = New System.Drawing.Size(155, 38)
        Me.BTN_Save.TabIndex = 33
        Me.BTN_Save.Text = "ذخیره تغییرات"
        Me.BTN_Save.UseVisualStyleBackColor = False
        AddHandler Me.BTN_Save.Click, AddressOf Me.BTN_Save_Click
        '
        'groupBox1
        '
        Me.groupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.groupBox1.Location = New System.Drawing.Point(9, 473)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(680, 8)
        Me.groupBox1.TabIndex = 32
        Me.groupBox1.TabStop = False
        '
        'LBL_SampleString
        '
        Me.LBL_SampleString.BackColor = System.Drawing.Color.Snow
        Me.LBL_SampleString.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_SampleString.ForeColor = System.Drawing.Color.Purple
        Me.LBL_SampleString.Location = New System.Drawing.Point(367, 297)
        Me.LBL_SampleString.Name = "LBL_SampleString"
        Me.LBL_SampleString.Size = New System.Drawing.Size(278, 66)
        Me.LBL_SampleString.TabIndex = 34
        Me.LBL_SampleString.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXT_Char
        '
        Me.TXT_Char.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.TXT_Char.Location = New System.Drawing.Point(140, 97)
        Me.TXT_Char.MaxLength = 1
        Me.TXT_Char.Name = "TXT_Char"
        Me.TXT_Char.Size = New System.Drawing.Size(71, 36)
        Me.TXT_Char.TabIndex = 35
        Me.TXT_Char.Text = "●"
        Me.TXT_Char.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Purple
        Me.label1.Location = New System.Drawing.Point(576, 153)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(74, 29)
        Me.label1.TabIndex = 26
        Me.label1.Text = "نوع قلم :"
        '
        'CMB_Font
        '
        Me.CMB_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Font.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_Font.ForeColor = System.Drawing.Color.Purple
        Me.CMB_Font.FormattingEnabled = True
        Me.CMB_Font.Items.AddRange(New Object() {"ایران نستعلیق", "نازنین", "یکان", "ترافیک", "سیستمی"})
        Me.CMB_Font.Location = New System.Drawing.Point(367, 150)
        Me.CMB_Font.Name = "CMB_Font"
        Me.CMB_Font.Size = New System.Drawing.Size(169, 37)
        Me.CMB_Font.TabIndex = 27
        AddHandler Me.CMB_Font.SelectedIndexChanged, AddressOf Me.CMB_Font_SelectedIndexChanged
        '
        'CMB_Size
        '
        Me.CMB_Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Size.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_Size.ForeColor = System.Drawing.Color.Purple
        Me.CMB_Size.FormattingEnabled = True
        Me.CMB_Size.Items.AddRange(New Object() {"10", "11", "12", "13", "14", "15", "16", "17"})
        Me.CMB_Size.Location = New System.Drawing.Point(454, 203)
        Me.CMB_Size.Name = "CMB_Size"
        Me.CMB_Size.Size = New System.Drawing.Size(82, 37)
        Me.CMB_Size.TabIndex = 28
        AddHandler Me.CMB_Size.SelectedIndexChanged, AddressOf Me.CMB_Size_SelectedIndexChanged
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Purple
        Me.label2.Location = New System.Drawing.Point(557, 206)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(93, 29)
        Me.label2.TabIndex = 29
        Me.label2.Text = "اندازه قلم :"
        '
        'CH_Bold
        '
        Me.CH_Bold.AutoSize = True
        Me.CH_Bold.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.CH_Bold.ForeColor = System.Drawing.Color.Purple
        Me.CH_Bold.Location = New System.Drawing.Point(492, 254)
        Me.CH_Bold.Name = "CH_Bold"
        Me.CH_Bold.Size = New System.Drawing.Size(158, 33)
        Me.CH_Bold.TabIndex = 36
        Me.CH_Bold.Text = "نوشته ضخیم باشد"
        Me.CH_Bold.UseVisualStyleBackColor = True
        AddHandler Me.CH_Bold.CheckedChanged, AddressOf Me.CH_Bold_CheckedChanged
        '
        'CH_Support
        '
        Me.CH_Support.AutoSize = True
        Me.CH_Support.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.CH_Support.ForeColor = System.Drawing.Color.Purple
        Me.CH_Support.Location = New System.Drawing.Point(373, 380)
        Me.CH_Support.Name = "CH_Support"
        Me.CH_Support.Size = New System.Drawing.Size(277, 33)
        Me.CH_Support.TabIndex = 37
        Me.CH_Support.Text = "ابتدا و انتهای حواله با ""/"" بسته شود"
        Me.CH_Support.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Enabled = True
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTN_Cancel.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.BTN_Cancel.ForeColor = System.Drawing.Color.White
        Me.BTN_Cancel.Location = New System.Drawing.Point(195, 500)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(155, 38)
        Me.BTN_Cancel.TabIndex = 38
        Me.BTN_Cancel.Text = "بازگشت"
        Me.BTN_Cancel.UseVisualStyleBackColor = True
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label4.ForeColor = System.Drawing.Color.Purple
        Me.label4.Location = New System.Drawing.Point(232, 206)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(93, 29)
        Me.label4.TabIndex = 42
        Me.label4.Text = "اندازه قلم :"
        '
        'CMB_SizeNumber
        '
        Me.CMB_SizeNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_SizeNumber.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_SizeNumber.ForeColor = System.Drawing.Color.Purple
        Me.CMB_SizeNumber.FormattingEnabled = True
        Me.CMB_SizeNumber.Items.AddRange(New Object() {"10", "11", "12", "13", "14", "15", "16", "17"})
        Me.CMB_SizeNumber.Location = New System.Drawing.Point(129, 203)
        Me.CMB_SizeNumber.Name = "CMB_SizeNumber"
        Me.CMB_SizeNumber.Size = New System.Drawing.Size(82, 37)
        Me.CMB_SizeNumber.TabIndex = 41
        AddHandler Me.CMB_SizeNumber.SelectedIndexChanged, AddressOf Me.CMB_SizeNumber_SelectedIndexChanged
        '
        'CMB_FontNumber
        '
        Me.CMB_FontNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_FontNumber.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_FontNumber.ForeColor = System.Drawing.Color.Purple
        Me.CMB_FontNumber.FormattingEnabled = True
        Me.CMB_FontNumber.Items.AddRange(New Object() {"ایران نستعلیق", "نازنین", "یکان", "ترافیک", "سیستمی"})
        Me.CMB_FontNumber.Location = New System.Drawing.Point(42, 150)
        Me.CMB_FontNumber.Name = "CMB_FontNumber"
        Me.CMB_FontNumber.Size = New System.Drawing.Size(169, 37)
        Me.CMB_FontNumber.TabIndex = 40
        AddHandler Me.CMB_FontNumber.SelectedIndexChanged, AddressOf Me.CMB_FontNumber_SelectedIndexChanged
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label6.ForeColor = System.Drawing.Color.Purple
        Me.label6.Location = New System.Drawing.Point(251, 153)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(74, 29)
        Me.label6.TabIndex = 39
        Me.label6.Text = "نوع قلم :"
        '
        'LBL_SampleNumber
        '
        Me.LBL_SampleNumber.BackColor = System.Drawing.Color.Snow
        Me.LBL_SampleNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_SampleNumber.ForeColor = System.Drawing.Color.Purple
        Me.LBL_SampleNumber.Location = New System.Drawing.Point(42, 297)
        Me.LBL_SampleNumber.Name = "LBL_SampleNumber"
        Me.LBL_SampleNumber.Size = New System.Drawing.Size(278, 66)
        Me.LBL_SampleNumber.TabIndex = 43
        Me.LBL_SampleNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CH_BoldNumber
        '
        Me.CH_BoldNumber.AutoSize = True
        Me.CH_BoldNumber.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.CH_BoldNumber.ForeColor = System.Drawing.Color.Purple
        Me.CH_BoldNumber.Location = New System.Drawing.Point(167, 254)
        Me.CH_BoldNumber.Name = "CH_BoldNumber"
        Me.CH_BoldNumber.Size = New System.Drawing.Size(158, 33)
        Me.CH_BoldNumber.TabIndex = 44
        Me.CH_BoldNumber.Text = "نوشته ضخیم باشد"
        Me.CH_BoldNumber.UseVisualStyleBackColor = True
        AddHandler Me.CH_BoldNumber.CheckedChanged, AddressOf Me.CH_BoldNumber_CheckedChanged
        '
        'label8
        '
        Me.label8.BackColor = System.Drawing.Color.Purple
        Me.label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label8.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label8.ForeColor = System.Drawing.Color.DarkOrange
        Me.label8.Location = New System.Drawing.Point(367, 38)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(283, 38)
        Me.label8.TabIndex = 45
        Me.label8.Text = "قالب حروف"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label9
        '
        Me.label9.BackColor = System.Drawing.Color.Purple
        Me.label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label9.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label9.ForeColor = System.Drawing.Color.DarkOrange
        Me.label9.Location = New System.Drawing.Point(42, 38)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(283, 38)
        Me.label9.TabIndex = 46
        Me.label9.Text = "قالب اعداد"
        Me.label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_Reset
        '
        Me.LBL_Reset.AutoSize = True
        Me.LBL_Reset.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBL_Reset.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LBL_Reset.Location = New System.Drawing.Point(535, 511)
        Me.LBL_Reset.Name = "LBL_Reset"
        Me.LBL_Reset.Size = New System.Drawing.Size(113, 16)
        Me.LBL_Reset.TabIndex = 47
        Me.LBL_Reset.TabStop = True
        Me.LBL_Reset.Text = "تنظیمات پیش فرض"
        AddHandler Me.LBL_Reset.LinkClicked, AddressOf Me.LBL_Reset_LinkClicked
        '
        'CH_PrintLAtin
        '
        Me.CH_PrintLAtin.AutoSize = True
        Me.CH_PrintLAtin.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.CH_PrintLAtin.ForeColor = System.Drawing.Color.Purple
        Me.CH_PrintLAtin.Location = New System.Drawing.Point(72, 380)
        Me.CH_PrintLAtin.Name = "CH_PrintLAtin"
        Me.CH_PrintLAtin.Size = New System.Drawing.Size(248, 33)
        Me.CH_PrintLAtin.TabIndex = 48
        Me.CH_PrintLAtin.Text = "نمایش عدد دوم به صورت لاتین"
        Me.CH_PrintLAtin.UseVisualStyleBackColor = True
        '
        'SettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(699, 564)
        Me.Controls.Add(Me.CH_PrintLAtin)
        Me.Controls.Add(Me.LBL_Reset)
        Me.Controls.Add(Me.label9)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.CH_BoldNumber)
        Me.Controls.Add(Me.LBL_SampleNumber)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.CMB_SizeNumber)
        Me.Controls.Add(Me.CMB_FontNumber)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.BTN_Cancel)
        Me.Controls.Add(Me.CH_Support)
        Me.Controls.Add(Me.CH_Bold)
        Me.Controls.Add(Me.TXT_Char)
        Me.Controls.Add(Me.LBL_SampleString)
        Me.Controls.Add(Me.BTN_Save)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.CMB_Size)
        Me.Controls.Add(Me.CMB_Font)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.CMB_AmountStringType)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.pictureBox7)
        Me.Controls.Add(Me.pictureBox6)
        Me.Controls.Add(Me.pictureBox5)
        Me.Controls.Add(Me.pictureBox4)
        Me.Controls.Add(Me.groupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SettingForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SettingForm"
        AddHandler Me.Load, AddressOf Me.SettingForm_Load
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
