<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCut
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
	Public WithEvents m_Cut As System.Windows.Forms.Button
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents m_Return As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents txtYear As System.Windows.Forms.TextBox
	Public WithEvents LeaveDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents EmployDate As System.Windows.Forms.TextBox
	Public WithEvents EmpType As System.Windows.Forms.TextBox
	Public WithEvents IdNo As System.Windows.Forms.TextBox
    Public WithEvents Pcode As System.Windows.Forms.TextBox
    Public WithEvents fLname As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCut))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.m_Cut = New System.Windows.Forms.Button()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_Return = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.LeaveCause = New System.Windows.Forms.ComboBox()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.LeaveDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.EmployDate = New System.Windows.Forms.TextBox()
        Me.EmpType = New System.Windows.Forms.TextBox()
        Me.IdNo = New System.Windows.Forms.TextBox()
        Me.Pcode = New System.Windows.Forms.TextBox()
        Me.fLname = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.m_Cut)
        Me.Frame3.Controls.Add(Me.m_exit)
        Me.Frame3.Controls.Add(Me.m_Return)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 96)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(97, 169)
        Me.Frame3.TabIndex = 21
        Me.Frame3.TabStop = False
        '
        'm_Cut
        '
        Me.m_Cut.BackColor = System.Drawing.SystemColors.Control
        Me.m_Cut.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Cut.Enabled = False
        Me.m_Cut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Cut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Cut.Image = CType(resources.GetObject("m_Cut.Image"), System.Drawing.Image)
        Me.m_Cut.Location = New System.Drawing.Point(12, 12)
        Me.m_Cut.Name = "m_Cut"
        Me.m_Cut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Cut.Size = New System.Drawing.Size(78, 32)
        Me.m_Cut.TabIndex = 9
        Me.m_Cut.Text = "انفصال"
        Me.m_Cut.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_Cut.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(12, 131)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(78, 32)
        Me.m_exit.TabIndex = 11
        Me.m_exit.Text = "خروج"
        Me.m_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_Return
        '
        Me.m_Return.BackColor = System.Drawing.SystemColors.Control
        Me.m_Return.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Return.Enabled = False
        Me.m_Return.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Return.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Return.Image = CType(resources.GetObject("m_Return.Image"), System.Drawing.Image)
        Me.m_Return.Location = New System.Drawing.Point(12, 69)
        Me.m_Return.Name = "m_Return"
        Me.m_Return.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Return.Size = New System.Drawing.Size(78, 32)
        Me.m_Return.TabIndex = 10
        Me.m_Return.Text = "برگشت"
        Me.m_Return.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_Return.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.LeaveCause)
        Me.Frame2.Controls.Add(Me.Moonth)
        Me.Frame2.Controls.Add(Me.txtYear)
        Me.Frame2.Controls.Add(Me.LeaveDate)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(104, 96)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(353, 169)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        '
        'LeaveCause
        '
        Me.LeaveCause.DisplayMember = "BaseDesc"
        Me.LeaveCause.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LeaveCause.FormattingEnabled = True
        Me.LeaveCause.Location = New System.Drawing.Point(110, 56)
        Me.LeaveCause.Name = "LeaveCause"
        Me.LeaveCause.Size = New System.Drawing.Size(148, 21)
        Me.LeaveCause.TabIndex = 25
        Me.LeaveCause.ValueMember = "idBase"
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(32, 128)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Moonth.Size = New System.Drawing.Size(81, 21)
        Me.Moonth.TabIndex = 8
        '
        'txtYear
        '
        Me.txtYear.AcceptsReturn = True
        Me.txtYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtYear.ForeColor = System.Drawing.Color.Black
        Me.txtYear.Location = New System.Drawing.Point(216, 128)
        Me.txtYear.MaxLength = 6
        Me.txtYear.Name = "txtYear"
        Me.txtYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYear.Size = New System.Drawing.Size(41, 20)
        Me.txtYear.TabIndex = 7
        '
        'LeaveDate
        '
        Me.LeaveDate.AllowPromptAsInput = False
        Me.LeaveDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LeaveDate.Location = New System.Drawing.Point(176, 24)
        Me.LeaveDate.Mask = "####/##/##"
        Me.LeaveDate.Name = "LeaveDate"
        Me.LeaveDate.Size = New System.Drawing.Size(82, 20)
        Me.LeaveDate.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(189, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(129, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = ":" & ChrW(&H200D) & "  اعلام انفصال به بيمه  در "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(128, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = ": ماه"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(263, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = ": سال  "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(273, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = ": تاريخ انفصال  "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(262, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = ": علت انفصال  "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.EmployDate)
        Me.Frame1.Controls.Add(Me.EmpType)
        Me.Frame1.Controls.Add(Me.IdNo)
        Me.Frame1.Controls.Add(Me.Pcode)
        Me.Frame1.Controls.Add(Me.fLname)
        Me.Frame1.Controls.Add(Me.Label20)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, -8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(457, 105)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        '
        'EmployDate
        '
        Me.EmployDate.AcceptsReturn = True
        Me.EmployDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EmployDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EmployDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EmployDate.Enabled = False
        Me.EmployDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EmployDate.ForeColor = System.Drawing.Color.Blue
        Me.EmployDate.Location = New System.Drawing.Point(280, 80)
        Me.EmployDate.MaxLength = 12
        Me.EmployDate.Name = "EmployDate"
        Me.EmployDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmployDate.Size = New System.Drawing.Size(82, 14)
        Me.EmployDate.TabIndex = 3
        Me.EmployDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EmpType
        '
        Me.EmpType.AcceptsReturn = True
        Me.EmpType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EmpType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EmpType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EmpType.Enabled = False
        Me.EmpType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EmpType.ForeColor = System.Drawing.Color.Blue
        Me.EmpType.Location = New System.Drawing.Point(48, 80)
        Me.EmpType.MaxLength = 12
        Me.EmpType.Name = "EmpType"
        Me.EmpType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmpType.Size = New System.Drawing.Size(98, 14)
        Me.EmpType.TabIndex = 4
        Me.EmpType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IdNo
        '
        Me.IdNo.AcceptsReturn = True
        Me.IdNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IdNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IdNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IdNo.Enabled = False
        Me.IdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IdNo.ForeColor = System.Drawing.Color.Blue
        Me.IdNo.Location = New System.Drawing.Point(264, 56)
        Me.IdNo.MaxLength = 12
        Me.IdNo.Name = "IdNo"
        Me.IdNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdNo.Size = New System.Drawing.Size(98, 14)
        Me.IdNo.TabIndex = 2
        Me.IdNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pcode
        '
        Me.Pcode.AcceptsReturn = True
        Me.Pcode.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Pcode.ForeColor = System.Drawing.Color.Black
        Me.Pcode.Location = New System.Drawing.Point(266, 25)
        Me.Pcode.MaxLength = 8
        Me.Pcode.Name = "Pcode"
        Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode.Size = New System.Drawing.Size(97, 20)
        Me.Pcode.TabIndex = 0
        '
        'fLname
        '
        Me.fLname.AcceptsReturn = True
        Me.fLname.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fLname.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fLname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.fLname.Enabled = False
        Me.fLname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fLname.ForeColor = System.Drawing.Color.Blue
        Me.fLname.Location = New System.Drawing.Point(8, 24)
        Me.fLname.MaxLength = 120
        Me.fLname.Name = "fLname"
        Me.fLname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fLname.Size = New System.Drawing.Size(252, 14)
        Me.fLname.TabIndex = 1
        Me.fLname.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(365, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(95, 13)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = ": شماره شناسنامه"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(367, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = ": كد پرسنل"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(152, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = ": نوع استخدام"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(365, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = ": تاريخ استخدام"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.Color.Black
        Me.Text2.Location = New System.Drawing.Point(-224, 184)
        Me.Text2.MaxLength = 10
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(162, 20)
        Me.Text2.TabIndex = 12
        '
        'FrmCut
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(459, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Text2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(93, 131)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCut"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انفصال از خدمت "
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LeaveCause As System.Windows.Forms.ComboBox
#End Region 
End Class
