<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAction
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
	Public WithEvents ShiftTime As System.Windows.Forms.TextBox
	Public WithEvents Yeeaar As System.Windows.Forms.TextBox
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents Pcode As System.Windows.Forms.TextBox
	Public WithEvents Family As System.Windows.Forms.TextBox
	Public WithEvents ShiftCode As System.Windows.Forms.ComboBox
	Public WithEvents ShftTime_Label As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents saltypedesc As System.Windows.Forms.Label
	Public WithEvents mnth As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents L1 As System.Windows.Forms.GroupBox
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents m_Prev As System.Windows.Forms.Button
	Public WithEvents m_del As System.Windows.Forms.Button
	Public WithEvents m_Save As System.Windows.Forms.Button
	Public WithEvents m_new As System.Windows.Forms.Button
	Public WithEvents m_Next As System.Windows.Forms.Button
	Public WithEvents L5 As System.Windows.Forms.GroupBox
	Public WithEvents seekAmount As System.Windows.Forms.TextBox
	Public WithEvents OverHoliday As System.Windows.Forms.TextBox
	Public WithEvents DefLunch As System.Windows.Forms.TextBox
	Public WithEvents Lunch As System.Windows.Forms.TextBox
	Public WithEvents Trafic As System.Windows.Forms.TextBox
	Public WithEvents VacWithS As System.Windows.Forms.TextBox
	Public WithEvents VacNonS As System.Windows.Forms.TextBox
	Public WithEvents Disease As System.Windows.Forms.TextBox
	Public WithEvents Defwork As System.Windows.Forms.TextBox
	Public WithEvents Absence As System.Windows.Forms.TextBox
	Public WithEvents Mision As System.Windows.Forms.TextBox
	Public WithEvents Friday As System.Windows.Forms.TextBox
	Public WithEvents Night As System.Windows.Forms.TextBox
	Public WithEvents Over As System.Windows.Forms.TextBox
	Public WithEvents Work As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblDefLunch As System.Windows.Forms.Label
	Public WithEvents lblLunch As System.Windows.Forms.Label
	Public WithEvents Lbltrafic As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents L2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAction))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.L1 = New System.Windows.Forms.GroupBox()
        Me.ShiftTime = New System.Windows.Forms.TextBox()
        Me.Yeeaar = New System.Windows.Forms.TextBox()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.Pcode = New System.Windows.Forms.TextBox()
        Me.Family = New System.Windows.Forms.TextBox()
        Me.ShiftCode = New System.Windows.Forms.ComboBox()
        Me.ShftTime_Label = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.saltypedesc = New System.Windows.Forms.Label()
        Me.mnth = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.L5 = New System.Windows.Forms.GroupBox()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_Prev = New System.Windows.Forms.Button()
        Me.m_del = New System.Windows.Forms.Button()
        Me.m_Save = New System.Windows.Forms.Button()
        Me.m_new = New System.Windows.Forms.Button()
        Me.m_Next = New System.Windows.Forms.Button()
        Me.L2 = New System.Windows.Forms.GroupBox()
        Me.DefWash = New System.Windows.Forms.TextBox()
        Me.lblDefWash = New System.Windows.Forms.Label()
        Me.seekAmount = New System.Windows.Forms.TextBox()
        Me.OverHoliday = New System.Windows.Forms.TextBox()
        Me.DefLunch = New System.Windows.Forms.TextBox()
        Me.Lunch = New System.Windows.Forms.TextBox()
        Me.Trafic = New System.Windows.Forms.TextBox()
        Me.VacWithS = New System.Windows.Forms.TextBox()
        Me.VacNonS = New System.Windows.Forms.TextBox()
        Me.Disease = New System.Windows.Forms.TextBox()
        Me.Defwork = New System.Windows.Forms.TextBox()
        Me.Absence = New System.Windows.Forms.TextBox()
        Me.Mision = New System.Windows.Forms.TextBox()
        Me.Friday = New System.Windows.Forms.TextBox()
        Me.Night = New System.Windows.Forms.TextBox()
        Me.Over = New System.Windows.Forms.TextBox()
        Me.Work = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDefLunch = New System.Windows.Forms.Label()
        Me.lblLunch = New System.Windows.Forms.Label()
        Me.Lbltrafic = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.L1.SuspendLayout()
        Me.L5.SuspendLayout()
        Me.L2.SuspendLayout()
        Me.SuspendLayout()
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.SystemColors.Control
        Me.L1.Controls.Add(Me.ShiftTime)
        Me.L1.Controls.Add(Me.Yeeaar)
        Me.L1.Controls.Add(Me.Moonth)
        Me.L1.Controls.Add(Me.Pcode)
        Me.L1.Controls.Add(Me.Family)
        Me.L1.Controls.Add(Me.ShiftCode)
        Me.L1.Controls.Add(Me.ShftTime_Label)
        Me.L1.Controls.Add(Me.Label8)
        Me.L1.Controls.Add(Me.saltypedesc)
        Me.L1.Controls.Add(Me.mnth)
        Me.L1.Controls.Add(Me.Label3)
        Me.L1.Controls.Add(Me.Label1)
        Me.L1.Controls.Add(Me.Label2)
        Me.L1.Controls.Add(Me.Label12)
        Me.L1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L1.Location = New System.Drawing.Point(8, 0)
        Me.L1.Name = "L1"
        Me.L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L1.Size = New System.Drawing.Size(585, 97)
        Me.L1.TabIndex = 27
        Me.L1.TabStop = False
        '
        'ShiftTime
        '
        Me.ShiftTime.AcceptsReturn = True
        Me.ShiftTime.BackColor = System.Drawing.SystemColors.Window
        Me.ShiftTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ShiftTime.ForeColor = System.Drawing.Color.Black
        Me.ShiftTime.Location = New System.Drawing.Point(88, 72)
        Me.ShiftTime.MaxLength = 6
        Me.ShiftTime.Name = "ShiftTime"
        Me.ShiftTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShiftTime.Size = New System.Drawing.Size(58, 21)
        Me.ShiftTime.TabIndex = 22
        '
        'Yeeaar
        '
        Me.Yeeaar.AcceptsReturn = True
        Me.Yeeaar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Yeeaar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yeeaar.Enabled = False
        Me.Yeeaar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.Yeeaar.Location = New System.Drawing.Point(440, 24)
        Me.Yeeaar.MaxLength = 4
        Me.Yeeaar.Name = "Yeeaar"
        Me.Yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yeeaar.Size = New System.Drawing.Size(49, 15)
        Me.Yeeaar.TabIndex = 25
        Me.Yeeaar.Text = "1377"
        Me.Yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(64, 24)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Moonth.Size = New System.Drawing.Size(81, 21)
        Me.Moonth.TabIndex = 0
        '
        'Pcode
        '
        Me.Pcode.AcceptsReturn = True
        Me.Pcode.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode.ForeColor = System.Drawing.Color.Black
        Me.Pcode.Location = New System.Drawing.Point(440, 48)
        Me.Pcode.MaxLength = 8
        Me.Pcode.Name = "Pcode"
        Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode.Size = New System.Drawing.Size(49, 21)
        Me.Pcode.TabIndex = 1
        '
        'Family
        '
        Me.Family.AcceptsReturn = True
        Me.Family.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Family.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Family.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Family.Enabled = False
        Me.Family.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Family.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Family.Location = New System.Drawing.Point(224, 48)
        Me.Family.MaxLength = 35
        Me.Family.Name = "Family"
        Me.Family.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Family.Size = New System.Drawing.Size(213, 21)
        Me.Family.TabIndex = 26
        Me.Family.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ShiftCode
        '
        Me.ShiftCode.BackColor = System.Drawing.SystemColors.Window
        Me.ShiftCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShiftCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftCode.Enabled = False
        Me.ShiftCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ShiftCode.Location = New System.Drawing.Point(17, 49)
        Me.ShiftCode.Name = "ShiftCode"
        Me.ShiftCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShiftCode.Size = New System.Drawing.Size(129, 21)
        Me.ShiftCode.TabIndex = 21
        '
        'ShftTime_Label
        '
        Me.ShftTime_Label.AutoSize = True
        Me.ShftTime_Label.BackColor = System.Drawing.SystemColors.Control
        Me.ShftTime_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShftTime_Label.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ShftTime_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShftTime_Label.Location = New System.Drawing.Point(152, 72)
        Me.ShftTime_Label.Name = "ShftTime_Label"
        Me.ShftTime_Label.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShftTime_Label.Size = New System.Drawing.Size(79, 16)
        Me.ShftTime_Label.TabIndex = 52
        Me.ShftTime_Label.Text = "زمان شیفت:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(496, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = ": نوع حقوق"
        '
        'saltypedesc
        '
        Me.saltypedesc.BackColor = System.Drawing.SystemColors.Control
        Me.saltypedesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.saltypedesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.saltypedesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saltypedesc.Location = New System.Drawing.Point(395, 75)
        Me.saltypedesc.Name = "saltypedesc"
        Me.saltypedesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.saltypedesc.Size = New System.Drawing.Size(97, 17)
        Me.saltypedesc.TabIndex = 49
        Me.saltypedesc.Text = "حقوق ماهيانه"
        Me.saltypedesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mnth
        '
        Me.mnth.BackColor = System.Drawing.Color.Transparent
        Me.mnth.Cursor = System.Windows.Forms.Cursors.Default
        Me.mnth.Enabled = False
        Me.mnth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mnth.Location = New System.Drawing.Point(46, 24)
        Me.mnth.Name = "mnth"
        Me.mnth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mnth.Size = New System.Drawing.Size(99, 21)
        Me.mnth.TabIndex = 47
        Me.mnth.Text = "فروردين"
        Me.mnth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.mnth.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(496, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = ": سال"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(152, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = ": ماه"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(496, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = ": كد پرسنل"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(154, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(54, 16)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = ": شیفت"
        '
        'L5
        '
        Me.L5.BackColor = System.Drawing.SystemColors.Control
        Me.L5.Controls.Add(Me.m_exit)
        Me.L5.Controls.Add(Me.m_Prev)
        Me.L5.Controls.Add(Me.m_del)
        Me.L5.Controls.Add(Me.m_Save)
        Me.L5.Controls.Add(Me.m_new)
        Me.L5.Controls.Add(Me.m_Next)
        Me.L5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L5.Location = New System.Drawing.Point(8, 96)
        Me.L5.Name = "L5"
        Me.L5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L5.Size = New System.Drawing.Size(97, 231)
        Me.L5.TabIndex = 32
        Me.L5.TabStop = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(8, 168)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(81, 33)
        Me.m_exit.TabIndex = 20
        Me.m_exit.Text = "خروج"
        Me.m_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_Prev
        '
        Me.m_Prev.BackColor = System.Drawing.SystemColors.Control
        Me.m_Prev.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Prev.Enabled = False
        Me.m_Prev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Prev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Prev.Location = New System.Drawing.Point(8, 168)
        Me.m_Prev.Name = "m_Prev"
        Me.m_Prev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Prev.Size = New System.Drawing.Size(81, 33)
        Me.m_Prev.TabIndex = 24
        Me.m_Prev.Text = "قبلي"
        Me.m_Prev.UseVisualStyleBackColor = False
        Me.m_Prev.Visible = False
        '
        'm_del
        '
        Me.m_del.BackColor = System.Drawing.SystemColors.Control
        Me.m_del.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_del.Enabled = False
        Me.m_del.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_del.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_del.Image = CType(resources.GetObject("m_del.Image"), System.Drawing.Image)
        Me.m_del.Location = New System.Drawing.Point(8, 120)
        Me.m_del.Name = "m_del"
        Me.m_del.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_del.Size = New System.Drawing.Size(81, 33)
        Me.m_del.TabIndex = 19
        Me.m_del.Text = "حذف"
        Me.m_del.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_del.UseVisualStyleBackColor = False
        '
        'm_Save
        '
        Me.m_Save.BackColor = System.Drawing.SystemColors.Control
        Me.m_Save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Save.Enabled = False
        Me.m_Save.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Save.Image = CType(resources.GetObject("m_Save.Image"), System.Drawing.Image)
        Me.m_Save.Location = New System.Drawing.Point(8, 24)
        Me.m_Save.Name = "m_Save"
        Me.m_Save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Save.Size = New System.Drawing.Size(81, 33)
        Me.m_Save.TabIndex = 17
        Me.m_Save.Text = "ثبت"
        Me.m_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_Save.UseVisualStyleBackColor = False
        '
        'm_new
        '
        Me.m_new.BackColor = System.Drawing.SystemColors.Control
        Me.m_new.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_new.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_new.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_new.Image = CType(resources.GetObject("m_new.Image"), System.Drawing.Image)
        Me.m_new.Location = New System.Drawing.Point(8, 72)
        Me.m_new.Name = "m_new"
        Me.m_new.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_new.Size = New System.Drawing.Size(81, 33)
        Me.m_new.TabIndex = 18
        Me.m_new.Text = "جديد"
        Me.m_new.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_new.UseVisualStyleBackColor = False
        '
        'm_Next
        '
        Me.m_Next.BackColor = System.Drawing.SystemColors.Control
        Me.m_Next.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Next.Enabled = False
        Me.m_Next.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Next.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Next.Location = New System.Drawing.Point(8, 72)
        Me.m_Next.Name = "m_Next"
        Me.m_Next.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Next.Size = New System.Drawing.Size(81, 33)
        Me.m_Next.TabIndex = 23
        Me.m_Next.Text = "بعدي"
        Me.m_Next.UseVisualStyleBackColor = False
        Me.m_Next.Visible = False
        '
        'L2
        '
        Me.L2.BackColor = System.Drawing.SystemColors.Control
        Me.L2.Controls.Add(Me.DefWash)
        Me.L2.Controls.Add(Me.lblDefWash)
        Me.L2.Controls.Add(Me.seekAmount)
        Me.L2.Controls.Add(Me.OverHoliday)
        Me.L2.Controls.Add(Me.DefLunch)
        Me.L2.Controls.Add(Me.Lunch)
        Me.L2.Controls.Add(Me.Trafic)
        Me.L2.Controls.Add(Me.VacWithS)
        Me.L2.Controls.Add(Me.VacNonS)
        Me.L2.Controls.Add(Me.Disease)
        Me.L2.Controls.Add(Me.Defwork)
        Me.L2.Controls.Add(Me.Absence)
        Me.L2.Controls.Add(Me.Mision)
        Me.L2.Controls.Add(Me.Friday)
        Me.L2.Controls.Add(Me.Night)
        Me.L2.Controls.Add(Me.Over)
        Me.L2.Controls.Add(Me.Work)
        Me.L2.Controls.Add(Me.Label7)
        Me.L2.Controls.Add(Me.Label4)
        Me.L2.Controls.Add(Me.lblDefLunch)
        Me.L2.Controls.Add(Me.lblLunch)
        Me.L2.Controls.Add(Me.Lbltrafic)
        Me.L2.Controls.Add(Me.Label23)
        Me.L2.Controls.Add(Me.Label19)
        Me.L2.Controls.Add(Me.Label18)
        Me.L2.Controls.Add(Me.Label6)
        Me.L2.Controls.Add(Me.Label5)
        Me.L2.Controls.Add(Me.Label11)
        Me.L2.Controls.Add(Me.Label17)
        Me.L2.Controls.Add(Me.Label22)
        Me.L2.Controls.Add(Me.Label21)
        Me.L2.Controls.Add(Me.Label20)
        Me.L2.Enabled = False
        Me.L2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L2.Location = New System.Drawing.Point(112, 96)
        Me.L2.Name = "L2"
        Me.L2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L2.Size = New System.Drawing.Size(481, 231)
        Me.L2.TabIndex = 33
        Me.L2.TabStop = False
        '
        'DefWash
        '
        Me.DefWash.AcceptsReturn = True
        Me.DefWash.BackColor = System.Drawing.SystemColors.Window
        Me.DefWash.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefWash.ForeColor = System.Drawing.Color.Black
        Me.DefWash.Location = New System.Drawing.Point(16, 201)
        Me.DefWash.MaxLength = 7
        Me.DefWash.Name = "DefWash"
        Me.DefWash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DefWash.Size = New System.Drawing.Size(58, 21)
        Me.DefWash.TabIndex = 17
        Me.DefWash.Visible = False
        '
        'lblDefWash
        '
        Me.lblDefWash.AutoSize = True
        Me.lblDefWash.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefWash.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDefWash.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDefWash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefWash.Location = New System.Drawing.Point(82, 203)
        Me.lblDefWash.Name = "lblDefWash"
        Me.lblDefWash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDefWash.Size = New System.Drawing.Size(62, 14)
        Me.lblDefWash.TabIndex = 47
        Me.lblDefWash.Text = ": شستشو"
        Me.lblDefWash.Visible = False
        '
        'seekAmount
        '
        Me.seekAmount.AcceptsReturn = True
        Me.seekAmount.BackColor = System.Drawing.SystemColors.Window
        Me.seekAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.seekAmount.ForeColor = System.Drawing.Color.Black
        Me.seekAmount.Location = New System.Drawing.Point(144, 171)
        Me.seekAmount.MaxLength = 6
        Me.seekAmount.Name = "seekAmount"
        Me.seekAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.seekAmount.Size = New System.Drawing.Size(58, 21)
        Me.seekAmount.TabIndex = 11
        '
        'OverHoliday
        '
        Me.OverHoliday.AcceptsReturn = True
        Me.OverHoliday.BackColor = System.Drawing.SystemColors.Window
        Me.OverHoliday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OverHoliday.ForeColor = System.Drawing.Color.Black
        Me.OverHoliday.Location = New System.Drawing.Point(328, 132)
        Me.OverHoliday.MaxLength = 6
        Me.OverHoliday.Name = "OverHoliday"
        Me.OverHoliday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OverHoliday.Size = New System.Drawing.Size(58, 21)
        Me.OverHoliday.TabIndex = 5
        '
        'DefLunch
        '
        Me.DefLunch.AcceptsReturn = True
        Me.DefLunch.BackColor = System.Drawing.SystemColors.Window
        Me.DefLunch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefLunch.ForeColor = System.Drawing.Color.Black
        Me.DefLunch.Location = New System.Drawing.Point(16, 169)
        Me.DefLunch.MaxLength = 7
        Me.DefLunch.Name = "DefLunch"
        Me.DefLunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DefLunch.Size = New System.Drawing.Size(58, 21)
        Me.DefLunch.TabIndex = 16
        Me.DefLunch.Visible = False
        '
        'Lunch
        '
        Me.Lunch.AcceptsReturn = True
        Me.Lunch.BackColor = System.Drawing.SystemColors.Window
        Me.Lunch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lunch.ForeColor = System.Drawing.Color.Black
        Me.Lunch.Location = New System.Drawing.Point(16, 133)
        Me.Lunch.MaxLength = 7
        Me.Lunch.Name = "Lunch"
        Me.Lunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lunch.Size = New System.Drawing.Size(58, 21)
        Me.Lunch.TabIndex = 15
        Me.Lunch.Visible = False
        '
        'Trafic
        '
        Me.Trafic.AcceptsReturn = True
        Me.Trafic.BackColor = System.Drawing.SystemColors.Window
        Me.Trafic.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Trafic.ForeColor = System.Drawing.Color.Black
        Me.Trafic.Location = New System.Drawing.Point(16, 97)
        Me.Trafic.MaxLength = 7
        Me.Trafic.Name = "Trafic"
        Me.Trafic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Trafic.Size = New System.Drawing.Size(58, 21)
        Me.Trafic.TabIndex = 14
        Me.Trafic.Visible = False
        '
        'VacWithS
        '
        Me.VacWithS.AcceptsReturn = True
        Me.VacWithS.BackColor = System.Drawing.SystemColors.Window
        Me.VacWithS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VacWithS.ForeColor = System.Drawing.Color.Black
        Me.VacWithS.Location = New System.Drawing.Point(144, 98)
        Me.VacWithS.MaxLength = 6
        Me.VacWithS.Name = "VacWithS"
        Me.VacWithS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VacWithS.Size = New System.Drawing.Size(58, 21)
        Me.VacWithS.TabIndex = 9
        '
        'VacNonS
        '
        Me.VacNonS.AcceptsReturn = True
        Me.VacNonS.BackColor = System.Drawing.SystemColors.Window
        Me.VacNonS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VacNonS.ForeColor = System.Drawing.Color.Black
        Me.VacNonS.Location = New System.Drawing.Point(144, 135)
        Me.VacNonS.MaxLength = 6
        Me.VacNonS.Name = "VacNonS"
        Me.VacNonS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VacNonS.Size = New System.Drawing.Size(58, 21)
        Me.VacNonS.TabIndex = 10
        '
        'Disease
        '
        Me.Disease.AcceptsReturn = True
        Me.Disease.BackColor = System.Drawing.SystemColors.Window
        Me.Disease.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Disease.ForeColor = System.Drawing.Color.Black
        Me.Disease.Location = New System.Drawing.Point(16, 61)
        Me.Disease.MaxLength = 6
        Me.Disease.Name = "Disease"
        Me.Disease.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Disease.Size = New System.Drawing.Size(58, 21)
        Me.Disease.TabIndex = 13
        '
        'Defwork
        '
        Me.Defwork.AcceptsReturn = True
        Me.Defwork.BackColor = System.Drawing.SystemColors.Window
        Me.Defwork.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Defwork.ForeColor = System.Drawing.Color.Black
        Me.Defwork.Location = New System.Drawing.Point(328, 60)
        Me.Defwork.MaxLength = 6
        Me.Defwork.Name = "Defwork"
        Me.Defwork.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Defwork.Size = New System.Drawing.Size(58, 21)
        Me.Defwork.TabIndex = 3
        '
        'Absence
        '
        Me.Absence.AcceptsReturn = True
        Me.Absence.BackColor = System.Drawing.SystemColors.Window
        Me.Absence.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Absence.ForeColor = System.Drawing.Color.Black
        Me.Absence.Location = New System.Drawing.Point(16, 24)
        Me.Absence.MaxLength = 6
        Me.Absence.Name = "Absence"
        Me.Absence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Absence.Size = New System.Drawing.Size(58, 21)
        Me.Absence.TabIndex = 12
        '
        'Mision
        '
        Me.Mision.AcceptsReturn = True
        Me.Mision.BackColor = System.Drawing.SystemColors.Window
        Me.Mision.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mision.ForeColor = System.Drawing.Color.Black
        Me.Mision.Location = New System.Drawing.Point(144, 61)
        Me.Mision.MaxLength = 6
        Me.Mision.Name = "Mision"
        Me.Mision.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mision.Size = New System.Drawing.Size(58, 21)
        Me.Mision.TabIndex = 8
        '
        'Friday
        '
        Me.Friday.AcceptsReturn = True
        Me.Friday.BackColor = System.Drawing.SystemColors.Window
        Me.Friday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Friday.ForeColor = System.Drawing.Color.Black
        Me.Friday.Location = New System.Drawing.Point(144, 24)
        Me.Friday.MaxLength = 6
        Me.Friday.Name = "Friday"
        Me.Friday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Friday.Size = New System.Drawing.Size(58, 21)
        Me.Friday.TabIndex = 7
        '
        'Night
        '
        Me.Night.AcceptsReturn = True
        Me.Night.BackColor = System.Drawing.SystemColors.Window
        Me.Night.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Night.ForeColor = System.Drawing.Color.Black
        Me.Night.Location = New System.Drawing.Point(328, 168)
        Me.Night.MaxLength = 6
        Me.Night.Name = "Night"
        Me.Night.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Night.Size = New System.Drawing.Size(58, 21)
        Me.Night.TabIndex = 6
        '
        'Over
        '
        Me.Over.AcceptsReturn = True
        Me.Over.BackColor = System.Drawing.SystemColors.Window
        Me.Over.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Over.ForeColor = System.Drawing.Color.Black
        Me.Over.Location = New System.Drawing.Point(328, 96)
        Me.Over.MaxLength = 6
        Me.Over.Name = "Over"
        Me.Over.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Over.Size = New System.Drawing.Size(58, 21)
        Me.Over.TabIndex = 4
        '
        'Work
        '
        Me.Work.AcceptsReturn = True
        Me.Work.BackColor = System.Drawing.Color.White
        Me.Work.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Work.Enabled = False
        Me.Work.ForeColor = System.Drawing.Color.Black
        Me.Work.Location = New System.Drawing.Point(328, 24)
        Me.Work.MaxLength = 8
        Me.Work.Name = "Work"
        Me.Work.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Work.Size = New System.Drawing.Size(58, 21)
        Me.Work.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(210, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(78, 14)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = ": مرخصي ويژه"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(390, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(99, 14)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = ": اضافه كار تعطيل "
        '
        'lblDefLunch
        '
        Me.lblDefLunch.AutoSize = True
        Me.lblDefLunch.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefLunch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDefLunch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDefLunch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefLunch.Location = New System.Drawing.Point(82, 171)
        Me.lblDefLunch.Name = "lblDefLunch"
        Me.lblDefLunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDefLunch.Size = New System.Drawing.Size(60, 14)
        Me.lblDefLunch.TabIndex = 46
        Me.lblDefLunch.Text = ": كسر غذا"
        Me.lblDefLunch.Visible = False
        '
        'lblLunch
        '
        Me.lblLunch.AutoSize = True
        Me.lblLunch.BackColor = System.Drawing.SystemColors.Control
        Me.lblLunch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLunch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblLunch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLunch.Location = New System.Drawing.Point(82, 137)
        Me.lblLunch.Name = "lblLunch"
        Me.lblLunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLunch.Size = New System.Drawing.Size(55, 14)
        Me.lblLunch.TabIndex = 45
        Me.lblLunch.Text = ": حق غذا"
        Me.lblLunch.Visible = False
        '
        'Lbltrafic
        '
        Me.Lbltrafic.AutoSize = True
        Me.Lbltrafic.BackColor = System.Drawing.SystemColors.Control
        Me.Lbltrafic.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbltrafic.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Lbltrafic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbltrafic.Location = New System.Drawing.Point(79, 99)
        Me.Lbltrafic.Name = "Lbltrafic"
        Me.Lbltrafic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbltrafic.Size = New System.Drawing.Size(60, 14)
        Me.Lbltrafic.TabIndex = 44
        Me.Lbltrafic.Text = ": رفت وآمد"
        Me.Lbltrafic.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(82, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(47, 14)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = ": بيماري"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(82, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(41, 14)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = ": غيبت"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(208, 137)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(107, 14)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = ": مرخصي بي حقوق"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(208, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(95, 14)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = ": مرخصي باحقوق"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(390, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(57, 14)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = ": كسر كار"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(208, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(77, 14)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = ": تعطيل كاري "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(208, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(54, 14)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = ": ماموريت"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(390, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(84, 14)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = ": ساعت كاركرد"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(390, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(71, 14)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = ": اضافه كاري"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(390, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(66, 14)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = ": شب كاري"
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(598, 331)
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.L5)
        Me.Controls.Add(Me.L2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(16, 128)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAction"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "كاركرد پرسنل"
        Me.L1.ResumeLayout(False)
        Me.L1.PerformLayout()
        Me.L5.ResumeLayout(False)
        Me.L2.ResumeLayout(False)
        Me.L2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DefWash As System.Windows.Forms.TextBox
    Public WithEvents lblDefWash As System.Windows.Forms.Label
#End Region 
End Class
