<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmInvVerify_Ins_single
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
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Month_Renamed As System.Windows.Forms.ComboBox
	Public WithEvents chkShowAll As System.Windows.Forms.CheckBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents FraMain As System.Windows.Forms.GroupBox
	Public WithEvents txtThirdCount As System.Windows.Forms.TextBox
	Public WithEvents txtSecondCount As System.Windows.Forms.TextBox
	Public WithEvents txtFirstCount As System.Windows.Forms.TextBox
	Public WithEvents txtTagNo As System.Windows.Forms.TextBox
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents txtStock As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents lblCountUnit As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvVerify_Ins_single))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.FraMain = New System.Windows.Forms.GroupBox()
		Me.txtFinancYear = New System.Windows.Forms.TextBox()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me._Option1_2 = New System.Windows.Forms.RadioButton()
		Me._Option1_1 = New System.Windows.Forms.RadioButton()
		Me._Option1_0 = New System.Windows.Forms.RadioButton()
		Me.Month_Renamed = New System.Windows.Forms.ComboBox()
		Me.chkShowAll = New System.Windows.Forms.CheckBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.txtThirdCount = New System.Windows.Forms.TextBox()
		Me.txtSecondCount = New System.Windows.Forms.TextBox()
		Me.txtFirstCount = New System.Windows.Forms.TextBox()
		Me.txtTagNo = New System.Windows.Forms.TextBox()
		Me.txtGoodName = New System.Windows.Forms.TextBox()
		Me.txtGoodCode = New System.Windows.Forms.TextBox()
		Me.txtStock = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.lblCountUnit = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.dcmInvCode = New System.Windows.Forms.ComboBox()
		Me.GoodCategory = New System.Windows.Forms.ComboBox()
		Me.adcInvVerifySource = New System.Windows.Forms.BindingSource(Me.components)
		Me.adcInvVerify = New System.Windows.Forms.BindingNavigator(Me.components)
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.FraMain.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.adcInvVerifySource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.adcInvVerify, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.adcInvVerify.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraMain
		'
		Me.FraMain.BackColor = System.Drawing.SystemColors.Control
		Me.FraMain.Controls.Add(Me.GoodCategory)
		Me.FraMain.Controls.Add(Me.dcmInvCode)
		Me.FraMain.Controls.Add(Me.txtFinancYear)
		Me.FraMain.Controls.Add(Me.Command1)
		Me.FraMain.Controls.Add(Me.Frame1)
		Me.FraMain.Controls.Add(Me.Month_Renamed)
		Me.FraMain.Controls.Add(Me.chkShowAll)
		Me.FraMain.Controls.Add(Me.Label2)
		Me.FraMain.Controls.Add(Me.Label5)
		Me.FraMain.Controls.Add(Me.Label6)
		Me.FraMain.Controls.Add(Me.Label7)
		Me.FraMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMain.Location = New System.Drawing.Point(0, -1)
		Me.FraMain.Name = "FraMain"
		Me.FraMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FraMain.Size = New System.Drawing.Size(559, 133)
		Me.FraMain.TabIndex = 0
		Me.FraMain.TabStop = False
		Me.FraMain.Text = "محدوده اصلي"
		'
		'txtFinancYear
		'
		Me.txtFinancYear.AcceptsReturn = True
		Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
		Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFinancYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinancYear.Location = New System.Drawing.Point(414, 52)
		Me.txtFinancYear.MaxLength = 0
		Me.txtFinancYear.Name = "txtFinancYear"
		Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFinancYear.Size = New System.Drawing.Size(57, 21)
		Me.txtFinancYear.TabIndex = 9
		Me.txtFinancYear.Text = "Text1"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(9, 100)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Command1.Size = New System.Drawing.Size(89, 25)
		Me.Command1.TabIndex = 8
		Me.Command1.Text = "بازيابي اطلاعات"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me._Option1_2)
		Me.Frame1.Controls.Add(Me._Option1_1)
		Me.Frame1.Controls.Add(Me._Option1_0)
		Me.Frame1.Enabled = False
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(296, 86)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(257, 41)
		Me.Frame1.TabIndex = 4
		Me.Frame1.TabStop = False
		'
		'_Option1_2
		'
		Me._Option1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Option1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
		Me._Option1_2.Location = New System.Drawing.Point(8, 16)
		Me._Option1_2.Name = "_Option1_2"
		Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Option1_2.Size = New System.Drawing.Size(73, 17)
		Me._Option1_2.TabIndex = 7
		Me._Option1_2.TabStop = True
		Me._Option1_2.Text = "شمارش سوم"
		Me._Option1_2.UseVisualStyleBackColor = False
		'
		'_Option1_1
		'
		Me._Option1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Option1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
		Me._Option1_1.Location = New System.Drawing.Point(88, 16)
		Me._Option1_1.Name = "_Option1_1"
		Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Option1_1.Size = New System.Drawing.Size(73, 17)
		Me._Option1_1.TabIndex = 6
		Me._Option1_1.TabStop = True
		Me._Option1_1.Text = "شمارش دوم"
		Me._Option1_1.UseVisualStyleBackColor = False
		'
		'_Option1_0
		'
		Me._Option1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Option1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
		Me._Option1_0.Location = New System.Drawing.Point(168, 16)
		Me._Option1_0.Name = "_Option1_0"
		Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Option1_0.Size = New System.Drawing.Size(73, 17)
		Me._Option1_0.TabIndex = 5
		Me._Option1_0.TabStop = True
		Me._Option1_0.Text = "شمارش اول"
		Me._Option1_0.UseVisualStyleBackColor = False
		'
		'Month_Renamed
		'
		Me.Month_Renamed.BackColor = System.Drawing.SystemColors.Window
		Me.Month_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Month_Renamed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Month_Renamed.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Month_Renamed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Month_Renamed.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
		Me.Month_Renamed.Location = New System.Drawing.Point(12, 14)
		Me.Month_Renamed.Name = "Month_Renamed"
		Me.Month_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Month_Renamed.Size = New System.Drawing.Size(87, 23)
		Me.Month_Renamed.TabIndex = 2
		'
		'chkShowAll
		'
		Me.chkShowAll.BackColor = System.Drawing.SystemColors.Control
		Me.chkShowAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkShowAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShowAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.chkShowAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShowAll.Location = New System.Drawing.Point(225, 109)
		Me.chkShowAll.Name = "chkShowAll"
		Me.chkShowAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkShowAll.Size = New System.Drawing.Size(65, 17)
		Me.chkShowAll.TabIndex = 1
		Me.chkShowAll.Text = "نمايش همه"
		Me.chkShowAll.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(473, 57)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(57, 17)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "سال مالي :"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(481, 28)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label5.Size = New System.Drawing.Size(36, 16)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "انبار :"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(104, 22)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label6.Size = New System.Drawing.Size(28, 14)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = "ماه : "
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(143, 64)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label7.Size = New System.Drawing.Size(31, 14)
		Me.Label7.TabIndex = 11
		Me.Label7.Text = "طبقه :"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txtThirdCount)
		Me.Frame2.Controls.Add(Me.txtSecondCount)
		Me.Frame2.Controls.Add(Me.txtFirstCount)
		Me.Frame2.Controls.Add(Me.txtTagNo)
		Me.Frame2.Controls.Add(Me.txtGoodName)
		Me.Frame2.Controls.Add(Me.txtGoodCode)
		Me.Frame2.Controls.Add(Me.txtStock)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.lblCountUnit)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.Label11)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 128)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(558, 93)
		Me.Frame2.TabIndex = 15
		Me.Frame2.TabStop = False
		'
		'txtThirdCount
		'
		Me.txtThirdCount.AcceptsReturn = True
		Me.txtThirdCount.BackColor = System.Drawing.SystemColors.Window
		Me.txtThirdCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtThirdCount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtThirdCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtThirdCount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtThirdCount.Location = New System.Drawing.Point(358, 66)
		Me.txtThirdCount.MaxLength = 0
		Me.txtThirdCount.Name = "txtThirdCount"
		Me.txtThirdCount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtThirdCount.Size = New System.Drawing.Size(99, 21)
		Me.txtThirdCount.TabIndex = 30
		'
		'txtSecondCount
		'
		Me.txtSecondCount.AcceptsReturn = True
		Me.txtSecondCount.BackColor = System.Drawing.SystemColors.Window
		Me.txtSecondCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSecondCount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSecondCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtSecondCount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSecondCount.Location = New System.Drawing.Point(9, 43)
		Me.txtSecondCount.MaxLength = 0
		Me.txtSecondCount.Name = "txtSecondCount"
		Me.txtSecondCount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSecondCount.Size = New System.Drawing.Size(88, 21)
		Me.txtSecondCount.TabIndex = 29
		'
		'txtFirstCount
		'
		Me.txtFirstCount.AcceptsReturn = True
		Me.txtFirstCount.BackColor = System.Drawing.SystemColors.Window
		Me.txtFirstCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFirstCount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFirstCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtFirstCount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstCount.Location = New System.Drawing.Point(358, 40)
		Me.txtFirstCount.MaxLength = 0
		Me.txtFirstCount.Name = "txtFirstCount"
		Me.txtFirstCount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFirstCount.Size = New System.Drawing.Size(99, 21)
		Me.txtFirstCount.TabIndex = 28
		'
		'txtTagNo
		'
		Me.txtTagNo.AcceptsReturn = True
		Me.txtTagNo.BackColor = System.Drawing.SystemColors.Window
		Me.txtTagNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtTagNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTagNo.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtTagNo.ForeColor = System.Drawing.Color.Red
		Me.txtTagNo.Location = New System.Drawing.Point(419, 12)
		Me.txtTagNo.MaxLength = 10
		Me.txtTagNo.Name = "txtTagNo"
		Me.txtTagNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTagNo.Size = New System.Drawing.Size(60, 23)
		Me.txtTagNo.TabIndex = 18
		Me.txtTagNo.Tag = "1"
		Me.txtTagNo.Text = "1"
		'
		'txtGoodName
		'
		Me.txtGoodName.AcceptsReturn = True
		Me.txtGoodName.BackColor = System.Drawing.SystemColors.Menu
		Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtGoodName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtGoodName.Location = New System.Drawing.Point(65, 12)
		Me.txtGoodName.MaxLength = 0
		Me.txtGoodName.Name = "txtGoodName"
		Me.txtGoodName.ReadOnly = True
		Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtGoodName.Size = New System.Drawing.Size(212, 24)
		Me.txtGoodName.TabIndex = 17
		Me.txtGoodName.TabStop = False
		Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtGoodCode
		'
		Me.txtGoodCode.AcceptsReturn = True
		Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGoodCode.Location = New System.Drawing.Point(278, 12)
		Me.txtGoodCode.MaxLength = 0
		Me.txtGoodCode.Name = "txtGoodCode"
		Me.txtGoodCode.ReadOnly = True
		Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGoodCode.Size = New System.Drawing.Size(95, 24)
		Me.txtGoodCode.TabIndex = 20
		Me.txtGoodCode.TabStop = False
		'
		'txtStock
		'
		Me.txtStock.AcceptsReturn = True
		Me.txtStock.BackColor = System.Drawing.SystemColors.Window
		Me.txtStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtStock.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtStock.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStock.Location = New System.Drawing.Point(9, 68)
		Me.txtStock.MaxLength = 0
		Me.txtStock.Name = "txtStock"
		Me.txtStock.ReadOnly = True
		Me.txtStock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStock.Size = New System.Drawing.Size(88, 21)
		Me.txtStock.TabIndex = 16
		Me.txtStock.TabStop = False
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(481, 18)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(67, 18)
		Me.Label3.TabIndex = 27
		Me.Label3.Text = "شماره تگ :"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(483, 44)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(63, 16)
		Me.Label1.TabIndex = 26
		Me.Label1.Text = "شمارش ها :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(377, 21)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label8.Size = New System.Drawing.Size(28, 14)
		Me.Label8.TabIndex = 25
		Me.Label8.Text = " كالا :"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(101, 73)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label9.Size = New System.Drawing.Size(57, 17)
		Me.Label9.TabIndex = 24
		Me.Label9.Text = "موجودي :"
		'
		'lblCountUnit
		'
		Me.lblCountUnit.BackColor = System.Drawing.Color.Transparent
		Me.lblCountUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCountUnit.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCountUnit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCountUnit.Location = New System.Drawing.Point(9, 12)
		Me.lblCountUnit.Name = "lblCountUnit"
		Me.lblCountUnit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblCountUnit.Size = New System.Drawing.Size(55, 24)
		Me.lblCountUnit.TabIndex = 23
		Me.lblCountUnit.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(461, 44)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(27, 16)
		Me.Label4.TabIndex = 22
		Me.Label4.Text = "اول:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(100, 48)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label10.Size = New System.Drawing.Size(27, 16)
		Me.Label10.TabIndex = 21
		Me.Label10.Text = "دوم:"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(461, 69)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label11.Size = New System.Drawing.Size(35, 16)
		Me.Label11.TabIndex = 19
		Me.Label11.Text = "سوم :"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'dcmInvCode
		'
		Me.dcmInvCode.DisplayMember = "InvName"
		Me.dcmInvCode.FormattingEnabled = True
		Me.dcmInvCode.Location = New System.Drawing.Point(246, 23)
		Me.dcmInvCode.Name = "dcmInvCode"
		Me.dcmInvCode.Size = New System.Drawing.Size(211, 21)
		Me.dcmInvCode.TabIndex = 15
		Me.dcmInvCode.ValueMember = "InvCode"
		'
		'GoodCategory
		'
		Me.GoodCategory.DisplayMember = "catName"
		Me.GoodCategory.FormattingEnabled = True
		Me.GoodCategory.Location = New System.Drawing.Point(9, 61)
		Me.GoodCategory.Name = "GoodCategory"
		Me.GoodCategory.Size = New System.Drawing.Size(111, 21)
		Me.GoodCategory.TabIndex = 16
		Me.GoodCategory.ValueMember = "catCode"
		'
		'adcInvVerify
		'
		Me.adcInvVerify.AddNewItem = Nothing
		Me.adcInvVerify.AutoSize = False
		Me.adcInvVerify.BindingSource = Me.adcInvVerifySource
		Me.adcInvVerify.CountItem = Me.BindingNavigatorCountItem
		Me.adcInvVerify.DeleteItem = Nothing
		Me.adcInvVerify.Dock = System.Windows.Forms.DockStyle.None
		Me.adcInvVerify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.adcInvVerify.Location = New System.Drawing.Point(9, 224)
		Me.adcInvVerify.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.adcInvVerify.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.adcInvVerify.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.adcInvVerify.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.adcInvVerify.Name = "adcInvVerify"
		Me.adcInvVerify.PositionItem = Me.BindingNavigatorPositionItem
		Me.adcInvVerify.Size = New System.Drawing.Size(541, 30)
		Me.adcInvVerify.TabIndex = 31
		Me.adcInvVerify.Text = "BindingNavigator1"
		'
		'BindingNavigatorMoveFirstItem
		'
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 27)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		'
		'BindingNavigatorMovePreviousItem
		'
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 27)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		'
		'BindingNavigatorSeparator
		'
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 30)
		'
		'BindingNavigatorPositionItem
		'
		Me.BindingNavigatorPositionItem.AccessibleName = "Position"
		Me.BindingNavigatorPositionItem.AutoSize = False
		Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
		Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
		Me.BindingNavigatorPositionItem.Text = "0"
		Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 27)
		Me.BindingNavigatorCountItem.Text = "of {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		'
		'BindingNavigatorSeparator1
		'
		Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 30)
		'
		'BindingNavigatorMoveNextItem
		'
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 27)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		'
		'BindingNavigatorMoveLastItem
		'
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 27)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		'
		'BindingNavigatorSeparator2
		'
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 30)
		'
		'frmInvVerify_Ins_single
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(559, 263)
		Me.Controls.Add(Me.adcInvVerify)
		Me.Controls.Add(Me.FraMain)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInvVerify_Ins_single"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Text = "ورود اطلاعات انبارگرداني-تك ركورد"
		Me.FraMain.ResumeLayout(False)
		Me.FraMain.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcInvVerifySource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcInvVerify, System.ComponentModel.ISupportInitialize).EndInit()
		Me.adcInvVerify.ResumeLayout(False)
		Me.adcInvVerify.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GoodCategory As System.Windows.Forms.ComboBox
	Friend WithEvents dcmInvCode As System.Windows.Forms.ComboBox
	Friend WithEvents adcInvVerifySource As System.Windows.Forms.BindingSource
	Friend WithEvents adcInvVerify As System.Windows.Forms.BindingNavigator
	Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
	Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
#End Region 
End Class
