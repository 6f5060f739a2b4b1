Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCheqPrint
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCheqPrint))
        Me.PNL_Header = New System.Windows.Forms.Panel()
        Me.PIC_Exit = New System.Windows.Forms.PictureBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.PIC_Report = New System.Windows.Forms.Label()
        Me.PIC_Settings = New System.Windows.Forms.PictureBox()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.label2 = New System.Windows.Forms.Label()
        Me.NUD_Day = New System.Windows.Forms.NumericUpDown()
        Me.NUD_Month = New System.Windows.Forms.NumericUpDown()
        Me.NUD_Year = New System.Windows.Forms.NumericUpDown()
        Me.label3 = New System.Windows.Forms.Label()
        Me.TXT_Vajh = New System.Windows.Forms.TextBox()
        Me.TXT_Amount = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.LBL_RemoveHavale = New System.Windows.Forms.Label()
        Me.LBL_RemovePeopleID = New System.Windows.Forms.Label()
        Me.LBL_Description = New System.Windows.Forms.Label()
        Me.LBL_Latin = New System.Windows.Forms.Label()
        Me.ld5 = New System.Windows.Forms.Label()
        Me.ld6 = New System.Windows.Forms.Label()
        Me.ld7 = New System.Windows.Forms.Label()
        Me.ld8 = New System.Windows.Forms.Label()
        Me.ld1 = New System.Windows.Forms.Label()
        Me.ld2 = New System.Windows.Forms.Label()
        Me.ld3 = New System.Windows.Forms.Label()
        Me.ld4 = New System.Windows.Forms.Label()
        Me.la1 = New System.Windows.Forms.Label()
        Me.la2 = New System.Windows.Forms.Label()
        Me.la3 = New System.Windows.Forms.Label()
        Me.la4 = New System.Windows.Forms.Label()
        Me.la5 = New System.Windows.Forms.Label()
        Me.la6 = New System.Windows.Forms.Label()
        Me.la7 = New System.Windows.Forms.Label()
        Me.la8 = New System.Windows.Forms.Label()
        Me.la9 = New System.Windows.Forms.Label()
        Me.la10 = New System.Windows.Forms.Label()
        Me.la11 = New System.Windows.Forms.Label()
        Me.la12 = New System.Windows.Forms.Label()
        Me.la13 = New System.Windows.Forms.Label()
        Me.la14 = New System.Windows.Forms.Label()
        Me.la15 = New System.Windows.Forms.Label()
        Me.LBL_StringAmount = New System.Windows.Forms.Label()
        Me.LBL_StringDate = New System.Windows.Forms.Label()
        Me.LBL_Vajh = New System.Windows.Forms.Label()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pictureBox7 = New System.Windows.Forms.PictureBox()
        Me.pictureBox5 = New System.Windows.Forms.PictureBox()
        Me.pictureBox6 = New System.Windows.Forms.PictureBox()
        Me.CH_ChapDate = New System.Windows.Forms.CheckBox()
        Me.LBL_Edit = New System.Windows.Forms.LinkLabel()
        Me.TXT_Description = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.CH_RemoveHavale = New System.Windows.Forms.CheckBox()
        Me.CH_RemovePeopleID = New System.Windows.Forms.CheckBox()
        Me.BTN_PrintResid = New System.Windows.Forms.Button()
        Me.Ch_LatinNumber = New System.Windows.Forms.CheckBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.TXT_chequeNo = New System.Windows.Forms.TextBox()
        Me.chkdocdesc = New System.Windows.Forms.CheckBox()
        Me.CH_RemoveVajh = New System.Windows.Forms.CheckBox()
        Me.PNL_Header.SuspendLayout()
        CType(Me.PIC_Exit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2.SuspendLayout()
        CType(Me.PIC_Settings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Month, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Year, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PNL_Header
        '
        Me.PNL_Header.BackColor = System.Drawing.Color.Transparent
        Me.PNL_Header.Controls.Add(Me.PIC_Exit)
        Me.PNL_Header.Controls.Add(Me.label1)
        Me.PNL_Header.Controls.Add(Me.panel2)
        Me.PNL_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_Header.Location = New System.Drawing.Point(5, 0)
        Me.PNL_Header.Name = "PNL_Header"
        Me.PNL_Header.Size = New System.Drawing.Size(689, 38)
        Me.PNL_Header.TabIndex = 0
        '
        'PIC_Exit
        '
        Me.PIC_Exit.BackColor = System.Drawing.Color.Transparent
        Me.PIC_Exit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC_Exit.Image = CType(resources.GetObject("PIC_Exit.Image"), System.Drawing.Image)
        Me.PIC_Exit.Location = New System.Drawing.Point(652, 4)
        Me.PIC_Exit.Name = "PIC_Exit"
        Me.PIC_Exit.Size = New System.Drawing.Size(30, 30)
        Me.PIC_Exit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC_Exit.TabIndex = 21
        Me.PIC_Exit.TabStop = False
        Me.toolTip1.SetToolTip(Me.PIC_Exit, "بستن")
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(517, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(138, 38)
        Me.label1.TabIndex = 22
        Me.label1.Text = "چاپ چک"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.Transparent
        Me.panel2.Controls.Add(Me.PIC_Report)
        Me.panel2.Controls.Add(Me.PIC_Settings)
        Me.panel2.Location = New System.Drawing.Point(3, 1)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(276, 38)
        Me.panel2.TabIndex = 23
        '
        'PIC_Report
        '
        Me.PIC_Report.BackColor = System.Drawing.Color.Purple
        Me.PIC_Report.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC_Report.Dock = System.Windows.Forms.DockStyle.Left
        Me.PIC_Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PIC_Report.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.PIC_Report.ForeColor = System.Drawing.Color.LavenderBlush
        Me.PIC_Report.ImageKey = "analytics (2).png"
        Me.PIC_Report.Location = New System.Drawing.Point(64, 0)
        Me.PIC_Report.Name = "PIC_Report"
        Me.PIC_Report.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PIC_Report.Size = New System.Drawing.Size(64, 38)
        Me.PIC_Report.TabIndex = 24
        Me.PIC_Report.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.toolTip1.SetToolTip(Me.PIC_Report, "گزارش چک های ثبت شده")
        '
        'PIC_Settings
        '
        Me.PIC_Settings.BackColor = System.Drawing.Color.Purple
        Me.PIC_Settings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC_Settings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_Settings.Dock = System.Windows.Forms.DockStyle.Left
        Me.PIC_Settings.Image = CType(resources.GetObject("PIC_Settings.Image"), System.Drawing.Image)
        Me.PIC_Settings.ImageLocation = ""
        Me.PIC_Settings.InitialImage = CType(resources.GetObject("PIC_Settings.InitialImage"), System.Drawing.Image)
        Me.PIC_Settings.Location = New System.Drawing.Point(0, 0)
        Me.PIC_Settings.Name = "PIC_Settings"
        Me.PIC_Settings.Size = New System.Drawing.Size(64, 38)
        Me.PIC_Settings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PIC_Settings.TabIndex = 0
        Me.PIC_Settings.TabStop = False
        Me.toolTip1.SetToolTip(Me.PIC_Settings, "تنظیمات")
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        If Me.imageList1.Images.Count > 0 Then Me.imageList1.Images.SetKeyName(0, "analytics (2).png")
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label2.Location = New System.Drawing.Point(614, 63)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(69, 16)
        Me.label2.TabIndex = 6
        Me.label2.Text = "تاریخ چک :"
        '
        'NUD_Day
        '
        Me.NUD_Day.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.NUD_Day.Location = New System.Drawing.Point(557, 61)
        Me.NUD_Day.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NUD_Day.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_Day.Name = "NUD_Day"
        Me.NUD_Day.Size = New System.Drawing.Size(50, 23)
        Me.NUD_Day.TabIndex = 7
        Me.NUD_Day.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_Day.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NUD_Month
        '
        Me.NUD_Month.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.NUD_Month.Location = New System.Drawing.Point(505, 61)
        Me.NUD_Month.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NUD_Month.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_Month.Name = "NUD_Month"
        Me.NUD_Month.Size = New System.Drawing.Size(50, 23)
        Me.NUD_Month.TabIndex = 8
        Me.NUD_Month.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_Month.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NUD_Year
        '
        Me.NUD_Year.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.NUD_Year.Location = New System.Drawing.Point(441, 61)
        Me.NUD_Year.Maximum = New Decimal(New Integer() {1410, 0, 0, 0})
        Me.NUD_Year.Minimum = New Decimal(New Integer() {1398, 0, 0, 0})
        Me.NUD_Year.Name = "NUD_Year"
        Me.NUD_Year.Size = New System.Drawing.Size(60, 23)
        Me.NUD_Year.TabIndex = 9
        Me.NUD_Year.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_Year.Value = New Decimal(New Integer() {1398, 0, 0, 0})
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label3.Location = New System.Drawing.Point(614, 96)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(53, 16)
        Me.label3.TabIndex = 10
        Me.label3.Text = "در وجه :"
        '
        'TXT_Vajh
        '
        Me.TXT_Vajh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TXT_Vajh.Location = New System.Drawing.Point(27, 93)
        Me.TXT_Vajh.Name = "TXT_Vajh"
        Me.TXT_Vajh.Size = New System.Drawing.Size(580, 23)
        Me.TXT_Vajh.TabIndex = 11
        '
        'TXT_Amount
        '
        Me.TXT_Amount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TXT_Amount.Location = New System.Drawing.Point(122, 62)
        Me.TXT_Amount.MaxLength = 19
        Me.TXT_Amount.Name = "TXT_Amount"
        Me.TXT_Amount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_Amount.Size = New System.Drawing.Size(117, 23)
        Me.TXT_Amount.TabIndex = 13
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label4.Location = New System.Drawing.Point(239, 65)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(77, 16)
        Me.label4.TabIndex = 12
        Me.label4.Text = "مبلغ (ریال) :"
        '
        'button1
        '
        Me.button1.BackColor = System.Drawing.Color.Purple
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.button1.ForeColor = System.Drawing.Color.White
        Me.button1.Location = New System.Drawing.Point(28, 533)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(118, 30)
        Me.button1.TabIndex = 14
        Me.button1.Text = "چاپ چک"
        Me.button1.UseVisualStyleBackColor = False
        '
        'panel1
        '
        Me.panel1.BackgroundImage = CType(resources.GetObject("panel1.BackgroundImage"), System.Drawing.Image)
        Me.panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panel1.Controls.Add(Me.LBL_RemoveHavale)
        Me.panel1.Controls.Add(Me.LBL_RemovePeopleID)
        Me.panel1.Controls.Add(Me.LBL_Description)
        Me.panel1.Controls.Add(Me.LBL_Latin)
        Me.panel1.Controls.Add(Me.ld5)
        Me.panel1.Controls.Add(Me.ld6)
        Me.panel1.Controls.Add(Me.ld7)
        Me.panel1.Controls.Add(Me.ld8)
        Me.panel1.Controls.Add(Me.ld1)
        Me.panel1.Controls.Add(Me.ld2)
        Me.panel1.Controls.Add(Me.ld3)
        Me.panel1.Controls.Add(Me.ld4)
        Me.panel1.Controls.Add(Me.la1)
        Me.panel1.Controls.Add(Me.la2)
        Me.panel1.Controls.Add(Me.la3)
        Me.panel1.Controls.Add(Me.la4)
        Me.panel1.Controls.Add(Me.la5)
        Me.panel1.Controls.Add(Me.la6)
        Me.panel1.Controls.Add(Me.la7)
        Me.panel1.Controls.Add(Me.la8)
        Me.panel1.Controls.Add(Me.la9)
        Me.panel1.Controls.Add(Me.la10)
        Me.panel1.Controls.Add(Me.la11)
        Me.panel1.Controls.Add(Me.la12)
        Me.panel1.Controls.Add(Me.la13)
        Me.panel1.Controls.Add(Me.la14)
        Me.panel1.Controls.Add(Me.la15)
        Me.panel1.Controls.Add(Me.LBL_StringAmount)
        Me.panel1.Controls.Add(Me.LBL_StringDate)
        Me.panel1.Controls.Add(Me.LBL_Vajh)
        Me.panel1.Location = New System.Drawing.Point(29, 197)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(642, 326)
        Me.panel1.TabIndex = 16
        '
        'LBL_RemoveHavale
        '
        Me.LBL_RemoveHavale.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RemoveHavale.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RemoveHavale.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBL_RemoveHavale.Location = New System.Drawing.Point(25, 136)
        Me.LBL_RemoveHavale.Name = "LBL_RemoveHavale"
        Me.LBL_RemoveHavale.Size = New System.Drawing.Size(113, 45)
        Me.LBL_RemoveHavale.TabIndex = 34
        Me.LBL_RemoveHavale.Text = "_______"
        Me.LBL_RemoveHavale.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LBL_RemovePeopleID
        '
        Me.LBL_RemovePeopleID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RemovePeopleID.Font = New System.Drawing.Font("IranNastaliq", 12.75!)
        Me.LBL_RemovePeopleID.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBL_RemovePeopleID.Location = New System.Drawing.Point(123, 136)
        Me.LBL_RemovePeopleID.Name = "LBL_RemovePeopleID"
        Me.LBL_RemovePeopleID.Size = New System.Drawing.Size(152, 45)
        Me.LBL_RemovePeopleID.TabIndex = 33
        Me.LBL_RemovePeopleID.Text = "xxxxxxxxxx"
        Me.LBL_RemovePeopleID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_Description
        '
        Me.LBL_Description.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Description.Font = New System.Drawing.Font("IranNastaliq", 12.75!)
        Me.LBL_Description.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBL_Description.Location = New System.Drawing.Point(320, 5)
        Me.LBL_Description.Name = "LBL_Description"
        Me.LBL_Description.Size = New System.Drawing.Size(300, 40)
        Me.LBL_Description.TabIndex = 32
        Me.LBL_Description.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Latin
        '
        Me.LBL_Latin.BackColor = System.Drawing.Color.Gray
        Me.LBL_Latin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBL_Latin.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LBL_Latin.Location = New System.Drawing.Point(151, 248)
        Me.LBL_Latin.Name = "LBL_Latin"
        Me.LBL_Latin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Latin.Size = New System.Drawing.Size(193, 25)
        Me.LBL_Latin.TabIndex = 31
        Me.LBL_Latin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld5
        '
        Me.ld5.BackColor = System.Drawing.Color.Transparent
        Me.ld5.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld5.Location = New System.Drawing.Point(470, 38)
        Me.ld5.Name = "ld5"
        Me.ld5.Size = New System.Drawing.Size(13, 25)
        Me.ld5.TabIndex = 30
        Me.ld5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld6
        '
        Me.ld6.BackColor = System.Drawing.Color.Transparent
        Me.ld6.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld6.Location = New System.Drawing.Point(455, 38)
        Me.ld6.Name = "ld6"
        Me.ld6.Size = New System.Drawing.Size(13, 25)
        Me.ld6.TabIndex = 29
        Me.ld6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld7
        '
        Me.ld7.BackColor = System.Drawing.Color.Transparent
        Me.ld7.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld7.Location = New System.Drawing.Point(439, 38)
        Me.ld7.Name = "ld7"
        Me.ld7.Size = New System.Drawing.Size(13, 25)
        Me.ld7.TabIndex = 28
        Me.ld7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld8
        '
        Me.ld8.BackColor = System.Drawing.Color.Transparent
        Me.ld8.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld8.Location = New System.Drawing.Point(424, 38)
        Me.ld8.Name = "ld8"
        Me.ld8.Size = New System.Drawing.Size(13, 25)
        Me.ld8.TabIndex = 27
        Me.ld8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld1
        '
        Me.ld1.BackColor = System.Drawing.Color.Transparent
        Me.ld1.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld1.Location = New System.Drawing.Point(532, 38)
        Me.ld1.Name = "ld1"
        Me.ld1.Size = New System.Drawing.Size(13, 25)
        Me.ld1.TabIndex = 26
        Me.ld1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld2
        '
        Me.ld2.BackColor = System.Drawing.Color.Transparent
        Me.ld2.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld2.Location = New System.Drawing.Point(517, 38)
        Me.ld2.Name = "ld2"
        Me.ld2.Size = New System.Drawing.Size(13, 25)
        Me.ld2.TabIndex = 25
        Me.ld2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld3
        '
        Me.ld3.BackColor = System.Drawing.Color.Transparent
        Me.ld3.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld3.Location = New System.Drawing.Point(501, 38)
        Me.ld3.Name = "ld3"
        Me.ld3.Size = New System.Drawing.Size(13, 25)
        Me.ld3.TabIndex = 24
        Me.ld3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ld4
        '
        Me.ld4.BackColor = System.Drawing.Color.Transparent
        Me.ld4.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ld4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ld4.Location = New System.Drawing.Point(486, 38)
        Me.ld4.Name = "ld4"
        Me.ld4.Size = New System.Drawing.Size(13, 25)
        Me.ld4.TabIndex = 23
        Me.ld4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la1
        '
        Me.la1.BackColor = System.Drawing.Color.Transparent
        Me.la1.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la1.Location = New System.Drawing.Point(262, 211)
        Me.la1.Name = "la1"
        Me.la1.Size = New System.Drawing.Size(14, 26)
        Me.la1.TabIndex = 17
        Me.la1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la2
        '
        Me.la2.BackColor = System.Drawing.Color.Transparent
        Me.la2.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la2.Location = New System.Drawing.Point(246, 211)
        Me.la2.Name = "la2"
        Me.la2.Size = New System.Drawing.Size(14, 26)
        Me.la2.TabIndex = 16
        Me.la2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la3
        '
        Me.la3.BackColor = System.Drawing.Color.Transparent
        Me.la3.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la3.Location = New System.Drawing.Point(230, 211)
        Me.la3.Name = "la3"
        Me.la3.Size = New System.Drawing.Size(14, 26)
        Me.la3.TabIndex = 15
        Me.la3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la4
        '
        Me.la4.BackColor = System.Drawing.Color.Transparent
        Me.la4.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la4.Location = New System.Drawing.Point(214, 211)
        Me.la4.Name = "la4"
        Me.la4.Size = New System.Drawing.Size(14, 26)
        Me.la4.TabIndex = 14
        Me.la4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la5
        '
        Me.la5.BackColor = System.Drawing.Color.Transparent
        Me.la5.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la5.Location = New System.Drawing.Point(198, 211)
        Me.la5.Name = "la5"
        Me.la5.Size = New System.Drawing.Size(14, 26)
        Me.la5.TabIndex = 13
        Me.la5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la6
        '
        Me.la6.BackColor = System.Drawing.Color.Transparent
        Me.la6.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la6.Location = New System.Drawing.Point(182, 211)
        Me.la6.Name = "la6"
        Me.la6.Size = New System.Drawing.Size(14, 26)
        Me.la6.TabIndex = 12
        Me.la6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la7
        '
        Me.la7.BackColor = System.Drawing.Color.Transparent
        Me.la7.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la7.Location = New System.Drawing.Point(167, 211)
        Me.la7.Name = "la7"
        Me.la7.Size = New System.Drawing.Size(14, 26)
        Me.la7.TabIndex = 11
        Me.la7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la8
        '
        Me.la8.BackColor = System.Drawing.Color.Transparent
        Me.la8.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la8.Location = New System.Drawing.Point(151, 211)
        Me.la8.Name = "la8"
        Me.la8.Size = New System.Drawing.Size(14, 26)
        Me.la8.TabIndex = 10
        Me.la8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la9
        '
        Me.la9.BackColor = System.Drawing.Color.Transparent
        Me.la9.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la9.Location = New System.Drawing.Point(135, 211)
        Me.la9.Name = "la9"
        Me.la9.Size = New System.Drawing.Size(14, 26)
        Me.la9.TabIndex = 9
        Me.la9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la10
        '
        Me.la10.BackColor = System.Drawing.Color.Transparent
        Me.la10.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la10.Location = New System.Drawing.Point(119, 211)
        Me.la10.Name = "la10"
        Me.la10.Size = New System.Drawing.Size(14, 26)
        Me.la10.TabIndex = 8
        Me.la10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la11
        '
        Me.la11.BackColor = System.Drawing.Color.Transparent
        Me.la11.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la11.Location = New System.Drawing.Point(104, 211)
        Me.la11.Name = "la11"
        Me.la11.Size = New System.Drawing.Size(14, 26)
        Me.la11.TabIndex = 7
        Me.la11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la12
        '
        Me.la12.BackColor = System.Drawing.Color.Transparent
        Me.la12.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la12.Location = New System.Drawing.Point(88, 211)
        Me.la12.Name = "la12"
        Me.la12.Size = New System.Drawing.Size(14, 26)
        Me.la12.TabIndex = 6
        Me.la12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la13
        '
        Me.la13.BackColor = System.Drawing.Color.Transparent
        Me.la13.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la13.Location = New System.Drawing.Point(72, 211)
        Me.la13.Name = "la13"
        Me.la13.Size = New System.Drawing.Size(14, 26)
        Me.la13.TabIndex = 5
        Me.la13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la14
        '
        Me.la14.BackColor = System.Drawing.Color.Transparent
        Me.la14.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la14.Location = New System.Drawing.Point(57, 211)
        Me.la14.Name = "la14"
        Me.la14.Size = New System.Drawing.Size(14, 26)
        Me.la14.TabIndex = 4
        Me.la14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la15
        '
        Me.la15.BackColor = System.Drawing.Color.Transparent
        Me.la15.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.la15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.la15.Location = New System.Drawing.Point(41, 211)
        Me.la15.Name = "la15"
        Me.la15.Size = New System.Drawing.Size(14, 26)
        Me.la15.TabIndex = 3
        Me.la15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBL_StringAmount
        '
        Me.LBL_StringAmount.BackColor = System.Drawing.Color.Transparent
        Me.LBL_StringAmount.Font = New System.Drawing.Font("IranNastaliq", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBL_StringAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBL_StringAmount.Location = New System.Drawing.Point(62, 96)
        Me.LBL_StringAmount.Name = "LBL_StringAmount"
        Me.LBL_StringAmount.Size = New System.Drawing.Size(409, 45)
        Me.LBL_StringAmount.TabIndex = 0
        Me.LBL_StringAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_StringDate
        '
        Me.LBL_StringDate.BackColor = System.Drawing.Color.Transparent
        Me.LBL_StringDate.Font = New System.Drawing.Font("IranNastaliq", 12.75!)
        Me.LBL_StringDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBL_StringDate.Location = New System.Drawing.Point(62, 53)
        Me.LBL_StringDate.Name = "LBL_StringDate"
        Me.LBL_StringDate.Size = New System.Drawing.Size(461, 45)
        Me.LBL_StringDate.TabIndex = 2
        Me.LBL_StringDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Vajh
        '
        Me.LBL_Vajh.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Vajh.Font = New System.Drawing.Font("IranNastaliq", 12.75!)
        Me.LBL_Vajh.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBL_Vajh.Location = New System.Drawing.Point(352, 135)
        Me.LBL_Vajh.Name = "LBL_Vajh"
        Me.LBL_Vajh.Size = New System.Drawing.Size(236, 85)
        Me.LBL_Vajh.TabIndex = 1
        '
        'toolTip1
        '
        Me.toolTip1.IsBalloon = True
        Me.toolTip1.ShowAlways = True
        Me.toolTip1.StripAmpersands = True
        '
        'pictureBox7
        '
        Me.pictureBox7.BackColor = System.Drawing.Color.Purple
        Me.pictureBox7.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.pictureBox7.Name = "pictureBox7"
        Me.pictureBox7.Size = New System.Drawing.Size(5, 599)
        Me.pictureBox7.TabIndex = 28
        Me.pictureBox7.TabStop = False
        '
        'pictureBox5
        '
        Me.pictureBox5.BackColor = System.Drawing.Color.Purple
        Me.pictureBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pictureBox5.Location = New System.Drawing.Point(5, 594)
        Me.pictureBox5.Name = "pictureBox5"
        Me.pictureBox5.Size = New System.Drawing.Size(689, 5)
        Me.pictureBox5.TabIndex = 27
        Me.pictureBox5.TabStop = False
        '
        'pictureBox6
        '
        Me.pictureBox6.BackColor = System.Drawing.Color.Purple
        Me.pictureBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.pictureBox6.Location = New System.Drawing.Point(694, 0)
        Me.pictureBox6.Name = "pictureBox6"
        Me.pictureBox6.Size = New System.Drawing.Size(5, 599)
        Me.pictureBox6.TabIndex = 29
        Me.pictureBox6.TabStop = False
        '
        'CH_ChapDate
        '
        Me.CH_ChapDate.AutoSize = True
        Me.CH_ChapDate.BackColor = System.Drawing.Color.Transparent
        Me.CH_ChapDate.Checked = True
        Me.CH_ChapDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_ChapDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CH_ChapDate.Location = New System.Drawing.Point(355, 62)
        Me.CH_ChapDate.Name = "CH_ChapDate"
        Me.CH_ChapDate.Size = New System.Drawing.Size(81, 20)
        Me.CH_ChapDate.TabIndex = 30
        Me.CH_ChapDate.Text = "چاپ تاریخ"
        Me.CH_ChapDate.UseVisualStyleBackColor = False
        '
        'LBL_Edit
        '
        Me.LBL_Edit.AutoSize = True
        Me.LBL_Edit.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Edit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBL_Edit.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LBL_Edit.Location = New System.Drawing.Point(44, 567)
        Me.LBL_Edit.Name = "LBL_Edit"
        Me.LBL_Edit.Size = New System.Drawing.Size(66, 16)
        Me.LBL_Edit.TabIndex = 48
        Me.LBL_Edit.TabStop = True
        Me.LBL_Edit.Text = "تنظیم چک"
        '
        'TXT_Description
        '
        Me.TXT_Description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TXT_Description.Location = New System.Drawing.Point(29, 125)
        Me.TXT_Description.Name = "TXT_Description"
        Me.TXT_Description.Size = New System.Drawing.Size(578, 23)
        Me.TXT_Description.TabIndex = 50
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.BackColor = System.Drawing.Color.Transparent
        Me.label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label5.Location = New System.Drawing.Point(614, 128)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(66, 16)
        Me.label5.TabIndex = 49
        Me.label5.Text = "توضیحات :"
        '
        'CH_RemoveHavale
        '
        Me.CH_RemoveHavale.AutoSize = True
        Me.CH_RemoveHavale.BackColor = System.Drawing.Color.Transparent
        Me.CH_RemoveHavale.Checked = True
        Me.CH_RemoveHavale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_RemoveHavale.Location = New System.Drawing.Point(515, 536)
        Me.CH_RemoveHavale.Name = "CH_RemoveHavale"
        Me.CH_RemoveHavale.Size = New System.Drawing.Size(156, 17)
        Me.CH_RemoveHavale.TabIndex = 51
        Me.CH_RemoveHavale.Text = "خط خوردگی عبارت حواله کرد"
        Me.CH_RemoveHavale.UseVisualStyleBackColor = False
        '
        'CH_RemovePeopleID
        '
        Me.CH_RemovePeopleID.AutoSize = True
        Me.CH_RemovePeopleID.BackColor = System.Drawing.Color.Transparent
        Me.CH_RemovePeopleID.Location = New System.Drawing.Point(482, 560)
        Me.CH_RemovePeopleID.Name = "CH_RemovePeopleID"
        Me.CH_RemovePeopleID.Size = New System.Drawing.Size(189, 17)
        Me.CH_RemovePeopleID.TabIndex = 52
        Me.CH_RemovePeopleID.Text = "خط خوردگی فضای شناسه اشخاص"
        Me.CH_RemovePeopleID.UseVisualStyleBackColor = False
        '
        'BTN_PrintResid
        '
        Me.BTN_PrintResid.BackColor = System.Drawing.Color.Purple
        Me.BTN_PrintResid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTN_PrintResid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BTN_PrintResid.ForeColor = System.Drawing.Color.White
        Me.BTN_PrintResid.Location = New System.Drawing.Point(164, 533)
        Me.BTN_PrintResid.Name = "BTN_PrintResid"
        Me.BTN_PrintResid.Size = New System.Drawing.Size(118, 30)
        Me.BTN_PrintResid.TabIndex = 53
        Me.BTN_PrintResid.Text = "چاپ رسید"
        Me.BTN_PrintResid.UseVisualStyleBackColor = False
        Me.BTN_PrintResid.Visible = False
        '
        'Ch_LatinNumber
        '
        Me.Ch_LatinNumber.AutoSize = True
        Me.Ch_LatinNumber.BackColor = System.Drawing.Color.Transparent
        Me.Ch_LatinNumber.Checked = True
        Me.Ch_LatinNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch_LatinNumber.Location = New System.Drawing.Point(27, 65)
        Me.Ch_LatinNumber.Name = "Ch_LatinNumber"
        Me.Ch_LatinNumber.Size = New System.Drawing.Size(86, 17)
        Me.Ch_LatinNumber.TabIndex = 54
        Me.Ch_LatinNumber.Text = "چاپ عدد دوم"
        Me.Ch_LatinNumber.UseVisualStyleBackColor = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label6.Location = New System.Drawing.Point(434, 161)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(246, 16)
        Me.label6.TabIndex = 56
        Me.label6.Text = "شماره چک و نام بانک جهت چاپ در رسید :"
        '
        'TXT_chequeNo
        '
        Me.TXT_chequeNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TXT_chequeNo.Location = New System.Drawing.Point(28, 158)
        Me.TXT_chequeNo.Name = "TXT_chequeNo"
        Me.TXT_chequeNo.Size = New System.Drawing.Size(401, 23)
        Me.TXT_chequeNo.TabIndex = 57
        '
        'chkdocdesc
        '
        Me.chkdocdesc.AutoSize = True
        Me.chkdocdesc.BackColor = System.Drawing.Color.Transparent
        Me.chkdocdesc.Checked = True
        Me.chkdocdesc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkdocdesc.Location = New System.Drawing.Point(315, 536)
        Me.chkdocdesc.Name = "chkdocdesc"
        Me.chkdocdesc.Size = New System.Drawing.Size(179, 17)
        Me.chkdocdesc.TabIndex = 58
        Me.chkdocdesc.Text = "جا به جایی حواله کرد با شرح سند"
        Me.chkdocdesc.UseVisualStyleBackColor = False
        '
        'CH_RemoveVajh
        '
        Me.CH_RemoveVajh.AutoSize = True
        Me.CH_RemoveVajh.BackColor = System.Drawing.Color.Transparent
        Me.CH_RemoveVajh.Checked = True
        Me.CH_RemoveVajh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_RemoveVajh.Location = New System.Drawing.Point(355, 560)
        Me.CH_RemoveVajh.Name = "CH_RemoveVajh"
        Me.CH_RemoveVajh.Size = New System.Drawing.Size(106, 17)
        Me.CH_RemoveVajh.TabIndex = 60
        Me.CH_RemoveVajh.Text = "در وجه چاپ بشود"
        Me.CH_RemoveVajh.UseVisualStyleBackColor = False
        '
        'FrmCheqPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(699, 599)
        Me.Controls.Add(Me.CH_RemoveVajh)
        Me.Controls.Add(Me.chkdocdesc)
        Me.Controls.Add(Me.TXT_chequeNo)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.Ch_LatinNumber)
        Me.Controls.Add(Me.BTN_PrintResid)
        Me.Controls.Add(Me.CH_RemovePeopleID)
        Me.Controls.Add(Me.CH_RemoveHavale)
        Me.Controls.Add(Me.TXT_Description)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.LBL_Edit)
        Me.Controls.Add(Me.CH_ChapDate)
        Me.Controls.Add(Me.pictureBox5)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.TXT_Amount)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.TXT_Vajh)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.NUD_Year)
        Me.Controls.Add(Me.NUD_Month)
        Me.Controls.Add(Me.NUD_Day)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.PNL_Header)
        Me.Controls.Add(Me.pictureBox6)
        Me.Controls.Add(Me.pictureBox7)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmCheqPrint"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.PNL_Header.ResumeLayout(False)
        CType(Me.PIC_Exit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        CType(Me.PIC_Settings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Month, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Year, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PNL_Header As System.Windows.Forms.Panel
    Private label2 As System.Windows.Forms.Label
    Friend WithEvents NUD_Day As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD_Month As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD_Year As System.Windows.Forms.NumericUpDown
    Private label3 As System.Windows.Forms.Label
    Friend WithEvents TXT_Vajh As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Amount As System.Windows.Forms.TextBox
    Private label4 As System.Windows.Forms.Label
    Friend WithEvents button1 As System.Windows.Forms.Button
    Private panel1 As System.Windows.Forms.Panel
    Private ld5 As System.Windows.Forms.Label
    Private ld6 As System.Windows.Forms.Label
    Private ld7 As System.Windows.Forms.Label
    Private ld8 As System.Windows.Forms.Label
    Private ld1 As System.Windows.Forms.Label
    Private ld2 As System.Windows.Forms.Label
    Private ld3 As System.Windows.Forms.Label
    Private ld4 As System.Windows.Forms.Label
    Private la1 As System.Windows.Forms.Label
    Private la2 As System.Windows.Forms.Label
    Private la3 As System.Windows.Forms.Label
    Private la4 As System.Windows.Forms.Label
    Private la5 As System.Windows.Forms.Label
    Private la6 As System.Windows.Forms.Label
    Private la7 As System.Windows.Forms.Label
    Private la8 As System.Windows.Forms.Label
    Private la9 As System.Windows.Forms.Label
    Private la10 As System.Windows.Forms.Label
    Private la11 As System.Windows.Forms.Label
    Private la12 As System.Windows.Forms.Label
    Private la13 As System.Windows.Forms.Label
    Private la14 As System.Windows.Forms.Label
    Private la15 As System.Windows.Forms.Label
    Private LBL_StringDate As System.Windows.Forms.Label
    Private LBL_Vajh As System.Windows.Forms.Label
    Friend WithEvents LBL_StringAmount As System.Windows.Forms.Label
    Friend WithEvents PIC_Settings As System.Windows.Forms.PictureBox
    Private panel2 As System.Windows.Forms.Panel
    Private toolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox6 As System.Windows.Forms.PictureBox
    Private label1 As System.Windows.Forms.Label
    Friend WithEvents LBL_Latin As System.Windows.Forms.Label
    Friend WithEvents CH_ChapDate As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_Edit As System.Windows.Forms.LinkLabel
    Friend WithEvents LBL_Description As System.Windows.Forms.Label
    Private WithEvents TXT_Description As System.Windows.Forms.TextBox
    Private label5 As System.Windows.Forms.Label
    Friend WithEvents LBL_RemoveHavale As System.Windows.Forms.Label
    Friend WithEvents LBL_RemovePeopleID As System.Windows.Forms.Label
    Friend WithEvents CH_RemoveHavale As System.Windows.Forms.CheckBox
    Friend WithEvents CH_RemovePeopleID As System.Windows.Forms.CheckBox
    Friend WithEvents BTN_PrintResid As System.Windows.Forms.Button
    Friend WithEvents PIC_Report As System.Windows.Forms.Label
    Private imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Ch_LatinNumber As System.Windows.Forms.CheckBox
    Private label6 As System.Windows.Forms.Label
    Friend WithEvents TXT_chequeNo As System.Windows.Forms.TextBox
    Friend WithEvents PIC_Exit As System.Windows.Forms.PictureBox
    Friend WithEvents chkdocdesc As System.Windows.Forms.CheckBox
    Friend WithEvents CH_RemoveVajh As System.Windows.Forms.CheckBox
End Class
End Namespace
