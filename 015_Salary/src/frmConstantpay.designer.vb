<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConstantpay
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
	Public WithEvents motto As System.Windows.Forms.TextBox
	Public WithEvents Manager As System.Windows.Forms.TextBox
	Public WithEvents OfficeAdd As System.Windows.Forms.TextBox
	Public WithEvents m_save As System.Windows.Forms.Button
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents L6 As System.Windows.Forms.GroupBox
	Public WithEvents trainBox As System.Windows.Forms.TextBox
	Public WithEvents CoeAbsence As System.Windows.Forms.TextBox
	Public WithEvents CoeNight As System.Windows.Forms.TextBox
	Public WithEvents CoeOver As System.Windows.Forms.TextBox
	Public WithEvents CoeFriday As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents L2 As System.Windows.Forms.GroupBox
	Public WithEvents MaxYearGift As System.Windows.Forms.TextBox
	Public WithEvents L3 As System.Windows.Forms.GroupBox
	Public WithEvents CYear As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents L1 As System.Windows.Forms.GroupBox
	Public WithEvents CoeShift4 As System.Windows.Forms.TextBox
	Public WithEvents CoeShift3 As System.Windows.Forms.TextBox
	Public WithEvents CoeShift2 As System.Windows.Forms.TextBox
	Public WithEvents CoeShift1 As System.Windows.Forms.TextBox
	Public WithEvents L4 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConstantpay))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.m_save = New System.Windows.Forms.Button
		Me.m_exit = New System.Windows.Forms.Button
		Me.L6 = New System.Windows.Forms.GroupBox
		Me.motto = New System.Windows.Forms.TextBox
		Me.Manager = New System.Windows.Forms.TextBox
		Me.OfficeAdd = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.L2 = New System.Windows.Forms.GroupBox
		Me.trainBox = New System.Windows.Forms.TextBox
		Me.CoeAbsence = New System.Windows.Forms.TextBox
		Me.CoeNight = New System.Windows.Forms.TextBox
		Me.CoeOver = New System.Windows.Forms.TextBox
		Me.CoeFriday = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.L3 = New System.Windows.Forms.GroupBox
		Me.MaxYearGift = New System.Windows.Forms.TextBox
		Me.L1 = New System.Windows.Forms.GroupBox
		Me.CYear = New System.Windows.Forms.MaskedTextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.L4 = New System.Windows.Forms.GroupBox
		Me.CoeShift4 = New System.Windows.Forms.TextBox
		Me.CoeShift3 = New System.Windows.Forms.TextBox
		Me.CoeShift2 = New System.Windows.Forms.TextBox
		Me.CoeShift1 = New System.Windows.Forms.TextBox
		Me.L6.SuspendLayout()
		Me.L2.SuspendLayout()
		Me.L3.SuspendLayout()
		Me.L1.SuspendLayout()
		Me.L4.SuspendLayout()
		Me.SuspendLayout()
		'
		'm_save
		'
		Me.m_save.BackColor = System.Drawing.SystemColors.Control
		Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
		Me.m_save.Location = New System.Drawing.Point(128, 90)
		Me.m_save.Name = "m_save"
		Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_save.Size = New System.Drawing.Size(73, 38)
		Me.m_save.TabIndex = 12
		Me.ToolTip1.SetToolTip(Me.m_save, "ثبت")
		Me.m_save.UseVisualStyleBackColor = False
		'
		'm_exit
		'
		Me.m_exit.BackColor = System.Drawing.SystemColors.Control
		Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
		Me.m_exit.Location = New System.Drawing.Point(42, 90)
		Me.m_exit.Name = "m_exit"
		Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_exit.Size = New System.Drawing.Size(73, 38)
		Me.m_exit.TabIndex = 13
		Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
		Me.m_exit.UseVisualStyleBackColor = False
		'
		'L6
		'
		Me.L6.BackColor = System.Drawing.SystemColors.Control
		Me.L6.Controls.Add(Me.motto)
		Me.L6.Controls.Add(Me.Manager)
		Me.L6.Controls.Add(Me.OfficeAdd)
		Me.L6.Controls.Add(Me.m_save)
		Me.L6.Controls.Add(Me.m_exit)
		Me.L6.Controls.Add(Me.Label2)
		Me.L6.Controls.Add(Me.Label11)
		Me.L6.Controls.Add(Me.Label16)
		Me.L6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.L6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.L6.Location = New System.Drawing.Point(1, 138)
		Me.L6.Name = "L6"
		Me.L6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.L6.Size = New System.Drawing.Size(496, 135)
		Me.L6.TabIndex = 21
		Me.L6.TabStop = False
		'
		'motto
		'
		Me.motto.AcceptsReturn = True
		Me.motto.BackColor = System.Drawing.SystemColors.Window
		Me.motto.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.motto.ForeColor = System.Drawing.SystemColors.WindowText
		Me.motto.Location = New System.Drawing.Point(25, 16)
		Me.motto.MaxLength = 0
		Me.motto.Name = "motto"
		Me.motto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.motto.Size = New System.Drawing.Size(370, 20)
		Me.motto.TabIndex = 28
		Me.motto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Manager
		'
		Me.Manager.AcceptsReturn = True
		Me.Manager.BackColor = System.Drawing.SystemColors.Window
		Me.Manager.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Manager.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Manager.Location = New System.Drawing.Point(230, 40)
		Me.Manager.MaxLength = 0
		Me.Manager.Name = "Manager"
		Me.Manager.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Manager.Size = New System.Drawing.Size(165, 20)
		Me.Manager.TabIndex = 11
		Me.Manager.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Manager.Visible = False
		'
		'OfficeAdd
		'
		Me.OfficeAdd.AcceptsReturn = True
		Me.OfficeAdd.BackColor = System.Drawing.SystemColors.Window
		Me.OfficeAdd.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.OfficeAdd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.OfficeAdd.Location = New System.Drawing.Point(25, 64)
		Me.OfficeAdd.MaxLength = 0
		Me.OfficeAdd.Name = "OfficeAdd"
		Me.OfficeAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OfficeAdd.Size = New System.Drawing.Size(370, 20)
		Me.OfficeAdd.TabIndex = 10
		Me.OfficeAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(402, 18)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(78, 14)
		Me.Label2.TabIndex = 29
		Me.Label2.Text = ": پيام سيستم"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(401, 42)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(66, 14)
		Me.Label11.TabIndex = 25
		Me.Label11.Text = ": مدير عامل"
		Me.Label11.Visible = False
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(402, 66)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(81, 14)
		Me.Label16.TabIndex = 22
		Me.Label16.Text = ": آدرس شركت"
		'
		'L2
		'
		Me.L2.BackColor = System.Drawing.SystemColors.Control
		Me.L2.Controls.Add(Me.trainBox)
		Me.L2.Controls.Add(Me.CoeAbsence)
		Me.L2.Controls.Add(Me.CoeNight)
		Me.L2.Controls.Add(Me.CoeOver)
		Me.L2.Controls.Add(Me.CoeFriday)
		Me.L2.Controls.Add(Me.Label7)
		Me.L2.Controls.Add(Me.Label3)
		Me.L2.Controls.Add(Me.Label4)
		Me.L2.Controls.Add(Me.Label5)
		Me.L2.Controls.Add(Me.Label6)
		Me.L2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.L2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.L2.Location = New System.Drawing.Point(1, 35)
		Me.L2.Name = "L2"
		Me.L2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.L2.Size = New System.Drawing.Size(496, 103)
		Me.L2.TabIndex = 14
		Me.L2.TabStop = False
		Me.L2.Text = "ضرائب"
		'
		'trainBox
		'
		Me.trainBox.AcceptsReturn = True
		Me.trainBox.BackColor = System.Drawing.SystemColors.Window
		Me.trainBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.trainBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.trainBox.Location = New System.Drawing.Point(61, 49)
		Me.trainBox.MaxLength = 6
		Me.trainBox.Name = "trainBox"
		Me.trainBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.trainBox.Size = New System.Drawing.Size(42, 20)
		Me.trainBox.TabIndex = 27
		Me.trainBox.Text = "2"
		'
		'CoeAbsence
		'
		Me.CoeAbsence.AcceptsReturn = True
		Me.CoeAbsence.BackColor = System.Drawing.SystemColors.Window
		Me.CoeAbsence.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeAbsence.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeAbsence.Location = New System.Drawing.Point(61, 21)
		Me.CoeAbsence.MaxLength = 6
		Me.CoeAbsence.Name = "CoeAbsence"
		Me.CoeAbsence.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeAbsence.Size = New System.Drawing.Size(42, 20)
		Me.CoeAbsence.TabIndex = 4
		Me.CoeAbsence.Text = "0"
		'
		'CoeNight
		'
		Me.CoeNight.AcceptsReturn = True
		Me.CoeNight.BackColor = System.Drawing.SystemColors.Window
		Me.CoeNight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeNight.Enabled = False
		Me.CoeNight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeNight.Location = New System.Drawing.Point(333, 72)
		Me.CoeNight.MaxLength = 6
		Me.CoeNight.Name = "CoeNight"
		Me.CoeNight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeNight.Size = New System.Drawing.Size(42, 20)
		Me.CoeNight.TabIndex = 3
		Me.CoeNight.Text = "0.35"
		'
		'CoeOver
		'
		Me.CoeOver.AcceptsReturn = True
		Me.CoeOver.BackColor = System.Drawing.SystemColors.Window
		Me.CoeOver.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeOver.Enabled = False
		Me.CoeOver.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeOver.Location = New System.Drawing.Point(333, 20)
		Me.CoeOver.MaxLength = 10
		Me.CoeOver.Name = "CoeOver"
		Me.CoeOver.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeOver.Size = New System.Drawing.Size(42, 20)
		Me.CoeOver.TabIndex = 1
		Me.CoeOver.Text = "1.4"
		'
		'CoeFriday
		'
		Me.CoeFriday.AcceptsReturn = True
		Me.CoeFriday.BackColor = System.Drawing.SystemColors.Window
		Me.CoeFriday.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeFriday.Enabled = False
		Me.CoeFriday.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeFriday.Location = New System.Drawing.Point(332, 46)
		Me.CoeFriday.MaxLength = 6
		Me.CoeFriday.Name = "CoeFriday"
		Me.CoeFriday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeFriday.Size = New System.Drawing.Size(42, 20)
		Me.CoeFriday.TabIndex = 2
		Me.CoeFriday.Text = "1.4"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(108, 48)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label7.Size = New System.Drawing.Size(96, 14)
		Me.Label7.TabIndex = 26
		Me.Label7.Text = "صندوق كارآموزي :"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(382, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(73, 17)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "اضافه كاري  :" & ChrW(&H200F) & "  "
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(380, 46)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(73, 17)
		Me.Label4.TabIndex = 17
		Me.Label4.Text = ": تعطيل كاري"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(382, 72)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(65, 17)
		Me.Label5.TabIndex = 16
		Me.Label5.Text = "شب كاري :" & ChrW(&H200F)
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(109, 21)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(49, 17)
		Me.Label6.TabIndex = 15
		Me.Label6.Text = ": غيبت"
		'
		'L3
		'
		Me.L3.BackColor = System.Drawing.SystemColors.Control
		Me.L3.Controls.Add(Me.MaxYearGift)
		Me.L3.Enabled = False
		Me.L3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.L3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.L3.Location = New System.Drawing.Point(4, 37)
		Me.L3.Name = "L3"
		Me.L3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.L3.Size = New System.Drawing.Size(255, 168)
		Me.L3.TabIndex = 19
		Me.L3.TabStop = False
		Me.L3.Text = "انتقال اطلاعات كاركرد"
		Me.L3.Visible = False
		'
		'MaxYearGift
		'
		Me.MaxYearGift.AcceptsReturn = True
		Me.MaxYearGift.BackColor = System.Drawing.SystemColors.Window
		Me.MaxYearGift.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MaxYearGift.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MaxYearGift.Location = New System.Drawing.Point(46, 135)
		Me.MaxYearGift.MaxLength = 6
		Me.MaxYearGift.Name = "MaxYearGift"
		Me.MaxYearGift.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MaxYearGift.Size = New System.Drawing.Size(66, 20)
		Me.MaxYearGift.TabIndex = 5
		'
		'L1
		'
		Me.L1.BackColor = System.Drawing.SystemColors.Control
		Me.L1.Controls.Add(Me.CYear)
		Me.L1.Controls.Add(Me.Label1)
		Me.L1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.L1.Location = New System.Drawing.Point(0, 0)
		Me.L1.Name = "L1"
		Me.L1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.L1.Size = New System.Drawing.Size(497, 34)
		Me.L1.TabIndex = 23
		Me.L1.TabStop = False
		'
		'CYear
		'
		Me.CYear.AllowPromptAsInput = False
		Me.CYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CYear.Location = New System.Drawing.Point(375, 8)
		Me.CYear.Mask = "####"
		Me.CYear.Name = "CYear"
		Me.CYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.CYear.Size = New System.Drawing.Size(49, 22)
		Me.CYear.TabIndex = 0
		Me.CYear.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(430, 10)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(65, 18)
		Me.Label1.TabIndex = 24
		Me.Label1.Text = ": سال جاري"
		'
		'L4
		'
		Me.L4.BackColor = System.Drawing.SystemColors.Control
		Me.L4.Controls.Add(Me.CoeShift4)
		Me.L4.Controls.Add(Me.CoeShift3)
		Me.L4.Controls.Add(Me.CoeShift2)
		Me.L4.Controls.Add(Me.CoeShift1)
		Me.L4.Enabled = False
		Me.L4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.L4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.L4.Location = New System.Drawing.Point(2, 204)
		Me.L4.Name = "L4"
		Me.L4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.L4.Size = New System.Drawing.Size(493, 69)
		Me.L4.TabIndex = 20
		Me.L4.TabStop = False
		Me.L4.Text = "ساير"
		Me.L4.Visible = False
		'
		'CoeShift4
		'
		Me.CoeShift4.AcceptsReturn = True
		Me.CoeShift4.BackColor = System.Drawing.SystemColors.Window
		Me.CoeShift4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeShift4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeShift4.Location = New System.Drawing.Point(145, 44)
		Me.CoeShift4.MaxLength = 4
		Me.CoeShift4.Name = "CoeShift4"
		Me.CoeShift4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeShift4.Size = New System.Drawing.Size(50, 20)
		Me.CoeShift4.TabIndex = 9
		'
		'CoeShift3
		'
		Me.CoeShift3.AcceptsReturn = True
		Me.CoeShift3.BackColor = System.Drawing.SystemColors.Window
		Me.CoeShift3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeShift3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeShift3.Location = New System.Drawing.Point(145, 20)
		Me.CoeShift3.MaxLength = 4
		Me.CoeShift3.Name = "CoeShift3"
		Me.CoeShift3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeShift3.Size = New System.Drawing.Size(50, 20)
		Me.CoeShift3.TabIndex = 8
		'
		'CoeShift2
		'
		Me.CoeShift2.AcceptsReturn = True
		Me.CoeShift2.BackColor = System.Drawing.SystemColors.Window
		Me.CoeShift2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeShift2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeShift2.Location = New System.Drawing.Point(50, 42)
		Me.CoeShift2.MaxLength = 4
		Me.CoeShift2.Name = "CoeShift2"
		Me.CoeShift2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeShift2.Size = New System.Drawing.Size(50, 20)
		Me.CoeShift2.TabIndex = 7
		'
		'CoeShift1
		'
		Me.CoeShift1.AcceptsReturn = True
		Me.CoeShift1.BackColor = System.Drawing.SystemColors.Window
		Me.CoeShift1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeShift1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoeShift1.Location = New System.Drawing.Point(51, 19)
		Me.CoeShift1.MaxLength = 4
		Me.CoeShift1.Name = "CoeShift1"
		Me.CoeShift1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeShift1.Size = New System.Drawing.Size(50, 20)
		Me.CoeShift1.TabIndex = 6
		'
		'frmConstantpay
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(499, 279)
		Me.Controls.Add(Me.L6)
		Me.Controls.Add(Me.L2)
		Me.Controls.Add(Me.L3)
		Me.Controls.Add(Me.L1)
		Me.Controls.Add(Me.L4)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(71, 67)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConstantpay"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "مقادير ثابت "
		Me.L6.ResumeLayout(False)
		Me.L6.PerformLayout()
		Me.L2.ResumeLayout(False)
		Me.L2.PerformLayout()
		Me.L3.ResumeLayout(False)
		Me.L3.PerformLayout()
		Me.L1.ResumeLayout(False)
		Me.L1.PerformLayout()
		Me.L4.ResumeLayout(False)
		Me.L4.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
