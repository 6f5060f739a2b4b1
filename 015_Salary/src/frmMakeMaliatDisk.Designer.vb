<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMakeMaliatDisk
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents m_saveText As System.Windows.Forms.Button
	Public WithEvents txtBranch As System.Windows.Forms.TextBox
	Public WithEvents TxtYeeaar As System.Windows.Forms.TextBox
	Public WithEvents m_Save As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents labeldelay As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _Label4_4 As System.Windows.Forms.Label
	Public WithEvents _Label4_3 As System.Windows.Forms.Label
	Public WithEvents _Label4_2 As System.Windows.Forms.Label
	Public WithEvents _Label4_1 As System.Windows.Forms.Label
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMakeMaliatDisk))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_saveText = New System.Windows.Forms.Button()
        Me.m_Save = New System.Windows.Forms.Button()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.TxtYeeaar = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.labeldelay = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me._Label4_4 = New System.Windows.Forms.Label()
        Me._Label4_3 = New System.Windows.Forms.Label()
        Me._Label4_2 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.BranchCode = New System.Windows.Forms.ComboBox()
        Me.adcBranchSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtckarSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtcworSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.FolderBrowserDialogTextDBF = New System.Windows.Forms.FolderBrowserDialog()
        Me.CmbTaxPay = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbTaxPayType = New System.Windows.Forms.ComboBox()
        Me.cmbTaxBank = New System.Windows.Forms.ComboBox()
        Me.DocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtaccount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtshobeh = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCheqSerial = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtcheqDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcBranchSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtckarSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtcworSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
		'
		'm_exit
		'
		Me.m_exit.BackColor = System.Drawing.SystemColors.Control
		Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.m_exit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
		Me.m_exit.Location = New System.Drawing.Point(12, 478)
		Me.m_exit.Name = "m_exit"
		Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_exit.Size = New System.Drawing.Size(52, 44)
		Me.m_exit.TabIndex = 6
		Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
		Me.m_exit.UseVisualStyleBackColor = False
		'
		'm_saveText
		'
		Me.m_saveText.BackColor = System.Drawing.SystemColors.Control
		Me.m_saveText.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_saveText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_saveText.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_saveText.Image = CType(resources.GetObject("m_saveText.Image"), System.Drawing.Image)
		Me.m_saveText.Location = New System.Drawing.Point(314, 478)
		Me.m_saveText.Name = "m_saveText"
		Me.m_saveText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_saveText.Size = New System.Drawing.Size(52, 40)
		Me.m_saveText.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.m_saveText, "Text  ساخت ")
		Me.m_saveText.UseVisualStyleBackColor = False
		'
		'm_Save
		'
		Me.m_Save.BackColor = System.Drawing.SystemColors.Control
		Me.m_Save.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_Save.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_Save.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_Save.Image = CType(resources.GetObject("m_Save.Image"), System.Drawing.Image)
		Me.m_Save.Location = New System.Drawing.Point(70, 478)
		Me.m_Save.Name = "m_Save"
		Me.m_Save.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_Save.Size = New System.Drawing.Size(52, 44)
		Me.m_Save.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.m_Save, "ساخت فایل مالیاتی")
		Me.m_Save.UseVisualStyleBackColor = False
		'
		'Moonth
		'
		Me.Moonth.BackColor = System.Drawing.SystemColors.Window
		Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Moonth.Location = New System.Drawing.Point(12, 11)
		Me.Moonth.Name = "Moonth"
		Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Moonth.Size = New System.Drawing.Size(93, 21)
		Me.Moonth.TabIndex = 1
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(348, 16)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(25, 22)
		Me.Text2.TabIndex = 15
		Me.Text2.Text = ","
		Me.Text2.Visible = False
		'
		'txtBranch
		'
		Me.txtBranch.AcceptsReturn = True
		Me.txtBranch.BackColor = System.Drawing.SystemColors.Window
		Me.txtBranch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBranch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtBranch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBranch.Location = New System.Drawing.Point(184, 12)
		Me.txtBranch.MaxLength = 0
		Me.txtBranch.Name = "txtBranch"
		Me.txtBranch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtBranch.Size = New System.Drawing.Size(41, 22)
		Me.txtBranch.TabIndex = 3
		Me.txtBranch.Text = "1"
		Me.txtBranch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtBranch.Visible = False
		'
		'TxtYeeaar
		'
		Me.TxtYeeaar.AcceptsReturn = True
		Me.TxtYeeaar.BackColor = System.Drawing.SystemColors.Window
		Me.TxtYeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtYeeaar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.TxtYeeaar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtYeeaar.Location = New System.Drawing.Point(256, 12)
		Me.TxtYeeaar.MaxLength = 0
		Me.TxtYeeaar.Name = "TxtYeeaar"
		Me.TxtYeeaar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.TxtYeeaar.Size = New System.Drawing.Size(41, 22)
		Me.TxtYeeaar.TabIndex = 0
		Me.TxtYeeaar.Text = "1380"
		Me.TxtYeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Enabled = False
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(12, 315)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(357, 21)
		Me.Text1.TabIndex = 13
		'
		'labeldelay
		'
		Me.labeldelay.BackColor = System.Drawing.Color.White
		Me.labeldelay.Cursor = System.Windows.Forms.Cursors.Default
		Me.labeldelay.ForeColor = System.Drawing.Color.Red
		Me.labeldelay.Location = New System.Drawing.Point(12, 339)
		Me.labeldelay.Name = "labeldelay"
		Me.labeldelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.labeldelay.Size = New System.Drawing.Size(357, 17)
		Me.labeldelay.TabIndex = 19
		Me.labeldelay.Text = "در حال انتقال اطلاعات مالیات"
		Me.labeldelay.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.labeldelay.Visible = False
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line2.Location = New System.Drawing.Point(248, 403)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(104, 1)
		Me.Line2.TabIndex = 22
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(0, 72)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(376, 1)
		Me.Line1.TabIndex = 24
		'
		'_Label4_4
		'
		Me._Label4_4.AutoSize = True
		Me._Label4_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.SetIndex(Me._Label4_4, CType(4, Short))
		Me._Label4_4.Location = New System.Drawing.Point(320, 347)
		Me._Label4_4.Name = "_Label4_4"
		Me._Label4_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Label4_4.Size = New System.Drawing.Size(49, 14)
		Me._Label4_4.TabIndex = 14
		Me._Label4_4.Text = "جدا كننده : "
		Me._Label4_4.Visible = False
		'
		'_Label4_3
		'
		Me._Label4_3.AutoSize = True
		Me._Label4_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.SetIndex(Me._Label4_3, CType(3, Short))
		Me._Label4_3.Location = New System.Drawing.Point(296, 44)
		Me._Label4_3.Name = "_Label4_3"
		Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Label4_3.Size = New System.Drawing.Size(75, 13)
		Me._Label4_3.TabIndex = 10
		Me._Label4_3.Text = "شعبه مالیات : "
		Me._Label4_3.Visible = False
		'
		'_Label4_2
		'
		Me._Label4_2.AutoSize = True
		Me._Label4_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.SetIndex(Me._Label4_2, CType(2, Short))
		Me._Label4_2.Location = New System.Drawing.Point(111, 13)
		Me._Label4_2.Name = "_Label4_2"
		Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Label4_2.Size = New System.Drawing.Size(32, 16)
		Me._Label4_2.TabIndex = 9
		Me._Label4_2.Text = "ماه : "
		'
		'_Label4_1
		'
		Me._Label4_1.AutoSize = True
		Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.SetIndex(Me._Label4_1, CType(1, Short))
		Me._Label4_1.Location = New System.Drawing.Point(296, 13)
		Me._Label4_1.Name = "_Label4_1"
		Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Label4_1.Size = New System.Drawing.Size(38, 13)
		Me._Label4_1.TabIndex = 8
		Me._Label4_1.Text = "سال : "
		'
		'_Label4_0
		'
		Me._Label4_0.AutoSize = True
		Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
		Me._Label4_0.Location = New System.Drawing.Point(278, 297)
		Me._Label4_0.Name = "_Label4_0"
		Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Label4_0.Size = New System.Drawing.Size(89, 14)
		Me._Label4_0.TabIndex = 7
		Me._Label4_0.Text = "مسير ساخت پرونده : "
		'
		'BranchCode
		'
		Me.BranchCode.DisplayMember = "BranchDesc"
		Me.BranchCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.BranchCode.FormattingEnabled = True
		Me.BranchCode.Location = New System.Drawing.Point(12, 43)
		Me.BranchCode.Name = "BranchCode"
		Me.BranchCode.Size = New System.Drawing.Size(285, 21)
		Me.BranchCode.TabIndex = 25
		Me.BranchCode.ValueMember = "BranchCode"
		Me.BranchCode.Visible = False
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(12, 359)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(357, 23)
		Me.ProgressBar1.TabIndex = 26
		'
		'ProgressBar2
		'
		Me.ProgressBar2.Location = New System.Drawing.Point(12, 382)
		Me.ProgressBar2.Name = "ProgressBar2"
		Me.ProgressBar2.Size = New System.Drawing.Size(357, 23)
		Me.ProgressBar2.TabIndex = 27
		'
		'FolderBrowserDialogTextDBF
		'
		Me.FolderBrowserDialogTextDBF.Description = "تعیین مسیرساختن فایل بیمه"
		'
		'CmbTaxPay
		'
		Me.CmbTaxPay.BackColor = System.Drawing.SystemColors.Window
		Me.CmbTaxPay.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbTaxPay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbTaxPay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CmbTaxPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbTaxPay.Items.AddRange(New Object() {"ریالی", "ارزی", "ریالی ارزی"})
		Me.CmbTaxPay.Location = New System.Drawing.Point(219, 76)
		Me.CmbTaxPay.Name = "CmbTaxPay"
		Me.CmbTaxPay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CmbTaxPay.Size = New System.Drawing.Size(78, 21)
		Me.CmbTaxPay.TabIndex = 28
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(303, 77)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(68, 13)
		Me.Label1.TabIndex = 29
		Me.Label1.Text = "نوع پرداخت : "
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(141, 77)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(68, 13)
		Me.Label2.TabIndex = 30
		Me.Label2.Text = "نوع پرداخت : "
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(310, 106)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(37, 13)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "بانک : "
		'
		'CmbTaxPayType
		'
		Me.CmbTaxPayType.BackColor = System.Drawing.SystemColors.Window
		Me.CmbTaxPayType.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbTaxPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbTaxPayType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CmbTaxPayType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbTaxPayType.Items.AddRange(New Object() {"چک شخصی", "پرداخت با کارت اعتباری", "انتقال بانکی", "سفته", "چک تضمین شده", "واریز نقدی", "واریز خزانه", "ارائه لیست بدون پرداخت مالیات"})
		Me.CmbTaxPayType.Location = New System.Drawing.Point(12, 76)
		Me.CmbTaxPayType.Name = "CmbTaxPayType"
		Me.CmbTaxPayType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CmbTaxPayType.Size = New System.Drawing.Size(128, 21)
		Me.CmbTaxPayType.TabIndex = 32
		'
		'cmbTaxBank
		'
		Me.cmbTaxBank.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTaxBank.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTaxBank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmbTaxBank.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTaxBank.Items.AddRange(New Object() {"انصار", "توسعه تعاون", "مرکزی ایران", "شهر", "دی", "توسعه صادرات ایران", "اقتصاد نوین", "قرض الحسنه مهر ایران", "حکمت ایرانیان", "صنعت و معدن", "کار آفرین", "کشاورزی", "مسکن", "ملت", "ملی ایران", "پارسیان", "پاسارگاد", "پست بانک", "رفاه کارگران", "صادرات", "سامان", "سرمایه", "سپه", "سینا", "تات", "تجارت", "گرشگری", "رسالت"})
		Me.cmbTaxBank.Location = New System.Drawing.Point(53, 105)
		Me.cmbTaxBank.Name = "cmbTaxBank"
		Me.cmbTaxBank.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmbTaxBank.Size = New System.Drawing.Size(244, 21)
		Me.cmbTaxBank.TabIndex = 33
		'
		'DocDate
		'
		Me.DocDate.AllowPromptAsInput = False
		Me.DocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DocDate.ForeColor = System.Drawing.Color.Blue
		Me.DocDate.Location = New System.Drawing.Point(159, 214)
		Me.DocDate.Mask = "####/##/##"
		Me.DocDate.Name = "DocDate"
		Me.DocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DocDate.Size = New System.Drawing.Size(81, 21)
		Me.DocDate.TabIndex = 34
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(246, 217)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label5.Size = New System.Drawing.Size(126, 13)
		Me.Label5.TabIndex = 35
		Me.Label5.Text = "تاريخ ثبت در دفتر روزنامه : "
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtaccount
		'
		Me.txtaccount.AcceptsReturn = True
		Me.txtaccount.BackColor = System.Drawing.SystemColors.Window
		Me.txtaccount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtaccount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtaccount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtaccount.Location = New System.Drawing.Point(12, 240)
		Me.txtaccount.MaxLength = 0
		Me.txtaccount.Name = "txtaccount"
		Me.txtaccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtaccount.Size = New System.Drawing.Size(228, 21)
		Me.txtaccount.TabIndex = 36
		Me.txtaccount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(254, 243)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label6.Size = New System.Drawing.Size(98, 13)
		Me.Label6.TabIndex = 37
		Me.Label6.Text = "شماره حساب بانک:"
		'
		'txtshobeh
		'
		Me.txtshobeh.AcceptsReturn = True
		Me.txtshobeh.BackColor = System.Drawing.SystemColors.Window
		Me.txtshobeh.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtshobeh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtshobeh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtshobeh.Location = New System.Drawing.Point(12, 266)
		Me.txtshobeh.MaxLength = 0
		Me.txtshobeh.Name = "txtshobeh"
		Me.txtshobeh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtshobeh.Size = New System.Drawing.Size(228, 21)
		Me.txtshobeh.TabIndex = 38
		Me.txtshobeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(256, 269)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label7.Size = New System.Drawing.Size(80, 13)
		Me.Label7.TabIndex = 39
		Me.Label7.Text = "نام شعبه بانک: "
		'
		'txtCheqSerial
		'
		Me.txtCheqSerial.AcceptsReturn = True
		Me.txtCheqSerial.BackColor = System.Drawing.SystemColors.Window
		Me.txtCheqSerial.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCheqSerial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtCheqSerial.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCheqSerial.Location = New System.Drawing.Point(12, 131)
		Me.txtCheqSerial.MaxLength = 0
		Me.txtCheqSerial.Name = "txtCheqSerial"
		Me.txtCheqSerial.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtCheqSerial.Size = New System.Drawing.Size(228, 21)
		Me.txtCheqSerial.TabIndex = 40
		Me.txtCheqSerial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(246, 134)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label8.Size = New System.Drawing.Size(126, 13)
		Me.Label8.TabIndex = 41
		Me.Label8.Text = "شماره سریال دسته چک: "
		'
		'txtcheqDate
		'
		Me.txtcheqDate.AllowPromptAsInput = False
		Me.txtcheqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtcheqDate.ForeColor = System.Drawing.Color.Blue
		Me.txtcheqDate.Location = New System.Drawing.Point(159, 158)
		Me.txtcheqDate.Mask = "####/##/##"
		Me.txtcheqDate.Name = "txtcheqDate"
		Me.txtcheqDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtcheqDate.Size = New System.Drawing.Size(81, 21)
		Me.txtcheqDate.TabIndex = 44
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(248, 161)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label10.Size = New System.Drawing.Size(59, 13)
		Me.Label10.TabIndex = 45
		Me.Label10.Text = "تاريخ چک : "
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'CmbType
		'
		Me.CmbType.BackColor = System.Drawing.SystemColors.Window
		Me.CmbType.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CmbType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbType.Items.AddRange(New Object() {"حقوق", "عیدی مستقل"})
		Me.CmbType.Location = New System.Drawing.Point(12, 418)
		Me.CmbType.Name = "CmbType"
		Me.CmbType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CmbType.Size = New System.Drawing.Size(285, 21)
		Me.CmbType.TabIndex = 46
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(310, 421)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label9.Size = New System.Drawing.Size(57, 14)
		Me.Label9.TabIndex = 47
		Me.Label9.Text = "نوع مالیات : "
		'
		'frmMakeMaliatDisk
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.m_exit
		Me.ClientSize = New System.Drawing.Size(379, 534)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.CmbType)
		Me.Controls.Add(Me.txtcheqDate)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.txtCheqSerial)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.txtshobeh)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.txtaccount)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.DocDate)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cmbTaxBank)
		Me.Controls.Add(Me.CmbTaxPayType)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.CmbTaxPay)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.ProgressBar2)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.BranchCode)
		Me.Controls.Add(Me.Moonth)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.m_exit)
		Me.Controls.Add(Me.m_saveText)
		Me.Controls.Add(Me.txtBranch)
		Me.Controls.Add(Me.TxtYeeaar)
		Me.Controls.Add(Me.m_Save)
		Me.Controls.Add(Me.Text1)
		Me.Controls.Add(Me.labeldelay)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me._Label4_4)
		Me.Controls.Add(Me._Label4_3)
		Me.Controls.Add(Me._Label4_2)
		Me.Controls.Add(Me._Label4_1)
		Me.Controls.Add(Me._Label4_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMakeMaliatDisk"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ساخت دیسک مالیات"
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcBranchSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtckarSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtcworSource, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents BranchCode As System.Windows.Forms.ComboBox
	Friend WithEvents adcBranchSource As System.Windows.Forms.BindingSource
	Friend WithEvents dtckarSource As System.Windows.Forms.BindingSource
	Friend WithEvents dtcworSource As System.Windows.Forms.BindingSource
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
	Friend WithEvents FolderBrowserDialogTextDBF As System.Windows.Forms.FolderBrowserDialog
	Public WithEvents CmbTaxPay As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CmbTaxPayType As System.Windows.Forms.ComboBox
    Public WithEvents cmbTaxBank As System.Windows.Forms.ComboBox
    Public WithEvents DocDate As MaskedTextBox
    Public WithEvents Label5 As Label
    Public WithEvents txtaccount As TextBox
    Public WithEvents Label6 As Label
    Public WithEvents txtshobeh As TextBox
    Public WithEvents Label7 As Label
    Public WithEvents txtCheqSerial As TextBox
    Public WithEvents Label8 As Label
    Public WithEvents txtcheqDate As MaskedTextBox
    Public WithEvents Label10 As Label
    Public WithEvents CmbType As ComboBox
    Public WithEvents Label9 As Label
#End Region
End Class
