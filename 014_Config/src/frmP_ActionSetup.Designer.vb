<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmP_ActionSetup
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
	Public WithEvents f18L As System.Windows.Forms.TextBox
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents f20L As System.Windows.Forms.TextBox
	Public WithEvents f19L As System.Windows.Forms.TextBox
	Public WithEvents f17L As System.Windows.Forms.TextBox
	Public WithEvents f16L As System.Windows.Forms.TextBox
	Public WithEvents f15L As System.Windows.Forms.TextBox
	Public WithEvents f14L As System.Windows.Forms.TextBox
	Public WithEvents f13L As System.Windows.Forms.TextBox
	Public WithEvents f12L As System.Windows.Forms.TextBox
	Public WithEvents f11L As System.Windows.Forms.TextBox
	Public WithEvents f10L As System.Windows.Forms.TextBox
	Public WithEvents f9L As System.Windows.Forms.TextBox
	Public WithEvents f8L As System.Windows.Forms.TextBox
	Public WithEvents f7L As System.Windows.Forms.TextBox
	Public WithEvents f6L As System.Windows.Forms.TextBox
	Public WithEvents f5L As System.Windows.Forms.TextBox
	Public WithEvents f4L As System.Windows.Forms.TextBox
	Public WithEvents f3L As System.Windows.Forms.TextBox
	Public WithEvents f2L As System.Windows.Forms.TextBox
	Public WithEvents f1L As System.Windows.Forms.TextBox
	Public WithEvents Delemiter As System.Windows.Forms.TextBox
	Public WithEvents RecordLen As System.Windows.Forms.TextBox
	Public WithEvents Header As System.Windows.Forms.TextBox
	Public WithEvents HourORMinute As System.Windows.Forms.TextBox
	Public WithEvents IsYMinText As System.Windows.Forms.TextBox
	Public WithEvents _lblLabels_24 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_23 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_22 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_21 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_20 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_19 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_18 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_17 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_16 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_15 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_14 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_13 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_12 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_11 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_10 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_9 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_8 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_7 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_5 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_0 As System.Windows.Forms.Label
	Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtFields As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP_ActionSetup))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.f18L = New System.Windows.Forms.TextBox()
		Me.cmdUpdate = New System.Windows.Forms.Button()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.f20L = New System.Windows.Forms.TextBox()
		Me.f19L = New System.Windows.Forms.TextBox()
		Me.f17L = New System.Windows.Forms.TextBox()
		Me.f16L = New System.Windows.Forms.TextBox()
		Me.f15L = New System.Windows.Forms.TextBox()
		Me.f14L = New System.Windows.Forms.TextBox()
		Me.f13L = New System.Windows.Forms.TextBox()
		Me.f12L = New System.Windows.Forms.TextBox()
		Me.f11L = New System.Windows.Forms.TextBox()
		Me.f10L = New System.Windows.Forms.TextBox()
		Me.f9L = New System.Windows.Forms.TextBox()
		Me.f8L = New System.Windows.Forms.TextBox()
		Me.f7L = New System.Windows.Forms.TextBox()
		Me.f6L = New System.Windows.Forms.TextBox()
		Me.f5L = New System.Windows.Forms.TextBox()
		Me.f4L = New System.Windows.Forms.TextBox()
		Me.f3L = New System.Windows.Forms.TextBox()
		Me.f2L = New System.Windows.Forms.TextBox()
		Me.f1L = New System.Windows.Forms.TextBox()
		Me.Delemiter = New System.Windows.Forms.TextBox()
		Me.RecordLen = New System.Windows.Forms.TextBox()
		Me.Header = New System.Windows.Forms.TextBox()
		Me.HourORMinute = New System.Windows.Forms.TextBox()
		Me.IsYMinText = New System.Windows.Forms.TextBox()
		Me._lblLabels_24 = New System.Windows.Forms.Label()
		Me._lblLabels_23 = New System.Windows.Forms.Label()
		Me._lblLabels_22 = New System.Windows.Forms.Label()
		Me._lblLabels_21 = New System.Windows.Forms.Label()
		Me._lblLabels_20 = New System.Windows.Forms.Label()
		Me._lblLabels_19 = New System.Windows.Forms.Label()
		Me._lblLabels_18 = New System.Windows.Forms.Label()
		Me._lblLabels_17 = New System.Windows.Forms.Label()
		Me._lblLabels_16 = New System.Windows.Forms.Label()
		Me._lblLabels_15 = New System.Windows.Forms.Label()
		Me._lblLabels_14 = New System.Windows.Forms.Label()
		Me._lblLabels_13 = New System.Windows.Forms.Label()
		Me._lblLabels_12 = New System.Windows.Forms.Label()
		Me._lblLabels_11 = New System.Windows.Forms.Label()
		Me._lblLabels_10 = New System.Windows.Forms.Label()
		Me._lblLabels_9 = New System.Windows.Forms.Label()
		Me._lblLabels_8 = New System.Windows.Forms.Label()
		Me._lblLabels_7 = New System.Windows.Forms.Label()
		Me._lblLabels_6 = New System.Windows.Forms.Label()
		Me._lblLabels_5 = New System.Windows.Forms.Label()
		Me._lblLabels_4 = New System.Windows.Forms.Label()
		Me._lblLabels_3 = New System.Windows.Forms.Label()
		Me._lblLabels_2 = New System.Windows.Forms.Label()
		Me._lblLabels_1 = New System.Windows.Forms.Label()
		Me._lblLabels_0 = New System.Windows.Forms.Label()
		Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.txtFields = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.datPrimaryRS = New System.Windows.Forms.BindingSource(Me.components)
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtFields, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'f18L
		'
		Me.f18L.AcceptsReturn = True
		Me.f18L.BackColor = System.Drawing.SystemColors.Window
		Me.f18L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f18L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f18L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f18L, CType(22, Short))
		Me.f18L.Location = New System.Drawing.Point(8, 382)
		Me.f18L.MaxLength = 5
		Me.f18L.Name = "f18L"
		Me.f18L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f18L.Size = New System.Drawing.Size(225, 21)
		Me.f18L.TabIndex = 44
		'
		'cmdUpdate
		'
		Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
		Me.cmdUpdate.Location = New System.Drawing.Point(102, 435)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUpdate.Size = New System.Drawing.Size(65, 35)
		Me.cmdUpdate.TabIndex = 50
		Me.ToolTip1.SetToolTip(Me.cmdUpdate, "ثبت")
		Me.cmdUpdate.UseVisualStyleBackColor = False
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
		Me.cmdClose.Location = New System.Drawing.Point(22, 435)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(65, 35)
		Me.cmdClose.TabIndex = 51
		Me.ToolTip1.SetToolTip(Me.cmdClose, "خروج")
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'f20L
		'
		Me.f20L.AcceptsReturn = True
		Me.f20L.BackColor = System.Drawing.SystemColors.Window
		Me.f20L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f20L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f20L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f20L, CType(24, Short))
		Me.f20L.Location = New System.Drawing.Point(8, 408)
		Me.f20L.MaxLength = 5
		Me.f20L.Name = "f20L"
		Me.f20L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f20L.Size = New System.Drawing.Size(225, 21)
		Me.f20L.TabIndex = 49
		'
		'f19L
		'
		Me.f19L.AcceptsReturn = True
		Me.f19L.BackColor = System.Drawing.SystemColors.Window
		Me.f19L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f19L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f19L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f19L, CType(23, Short))
		Me.f19L.Location = New System.Drawing.Point(292, 409)
		Me.f19L.MaxLength = 5
		Me.f19L.Name = "f19L"
		Me.f19L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f19L.Size = New System.Drawing.Size(225, 21)
		Me.f19L.TabIndex = 47
		'
		'f17L
		'
		Me.f17L.AcceptsReturn = True
		Me.f17L.BackColor = System.Drawing.SystemColors.Window
		Me.f17L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f17L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f17L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f17L, CType(21, Short))
		Me.f17L.Location = New System.Drawing.Point(292, 382)
		Me.f17L.MaxLength = 5
		Me.f17L.Name = "f17L"
		Me.f17L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f17L.Size = New System.Drawing.Size(225, 21)
		Me.f17L.TabIndex = 43
		'
		'f16L
		'
		Me.f16L.AcceptsReturn = True
		Me.f16L.BackColor = System.Drawing.SystemColors.Window
		Me.f16L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f16L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f16L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f16L, CType(20, Short))
		Me.f16L.Location = New System.Drawing.Point(9, 352)
		Me.f16L.MaxLength = 5
		Me.f16L.Name = "f16L"
		Me.f16L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f16L.Size = New System.Drawing.Size(225, 21)
		Me.f16L.TabIndex = 41
		'
		'f15L
		'
		Me.f15L.AcceptsReturn = True
		Me.f15L.BackColor = System.Drawing.SystemColors.Window
		Me.f15L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f15L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f15L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f15L, CType(19, Short))
		Me.f15L.Location = New System.Drawing.Point(292, 354)
		Me.f15L.MaxLength = 5
		Me.f15L.Name = "f15L"
		Me.f15L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f15L.Size = New System.Drawing.Size(225, 21)
		Me.f15L.TabIndex = 39
		'
		'f14L
		'
		Me.f14L.AcceptsReturn = True
		Me.f14L.BackColor = System.Drawing.SystemColors.Window
		Me.f14L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f14L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f14L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f14L, CType(18, Short))
		Me.f14L.Location = New System.Drawing.Point(8, 322)
		Me.f14L.MaxLength = 5
		Me.f14L.Name = "f14L"
		Me.f14L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f14L.Size = New System.Drawing.Size(225, 21)
		Me.f14L.TabIndex = 37
		'
		'f13L
		'
		Me.f13L.AcceptsReturn = True
		Me.f13L.BackColor = System.Drawing.SystemColors.Window
		Me.f13L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f13L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f13L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f13L, CType(17, Short))
		Me.f13L.Location = New System.Drawing.Point(292, 325)
		Me.f13L.MaxLength = 5
		Me.f13L.Name = "f13L"
		Me.f13L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f13L.Size = New System.Drawing.Size(225, 21)
		Me.f13L.TabIndex = 35
		'
		'f12L
		'
		Me.f12L.AcceptsReturn = True
		Me.f12L.BackColor = System.Drawing.SystemColors.Window
		Me.f12L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f12L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f12L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f12L, CType(16, Short))
		Me.f12L.Location = New System.Drawing.Point(8, 294)
		Me.f12L.MaxLength = 5
		Me.f12L.Name = "f12L"
		Me.f12L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f12L.Size = New System.Drawing.Size(225, 21)
		Me.f12L.TabIndex = 33
		'
		'f11L
		'
		Me.f11L.AcceptsReturn = True
		Me.f11L.BackColor = System.Drawing.SystemColors.Window
		Me.f11L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f11L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f11L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f11L, CType(15, Short))
		Me.f11L.Location = New System.Drawing.Point(292, 295)
		Me.f11L.MaxLength = 5
		Me.f11L.Name = "f11L"
		Me.f11L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f11L.Size = New System.Drawing.Size(225, 21)
		Me.f11L.TabIndex = 31
		'
		'f10L
		'
		Me.f10L.AcceptsReturn = True
		Me.f10L.BackColor = System.Drawing.SystemColors.Window
		Me.f10L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f10L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f10L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f10L, CType(14, Short))
		Me.f10L.Location = New System.Drawing.Point(8, 268)
		Me.f10L.MaxLength = 5
		Me.f10L.Name = "f10L"
		Me.f10L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f10L.Size = New System.Drawing.Size(225, 21)
		Me.f10L.TabIndex = 29
		'
		'f9L
		'
		Me.f9L.AcceptsReturn = True
		Me.f9L.BackColor = System.Drawing.SystemColors.Window
		Me.f9L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f9L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f9L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f9L, CType(13, Short))
		Me.f9L.Location = New System.Drawing.Point(292, 265)
		Me.f9L.MaxLength = 5
		Me.f9L.Name = "f9L"
		Me.f9L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f9L.Size = New System.Drawing.Size(225, 21)
		Me.f9L.TabIndex = 27
		'
		'f8L
		'
		Me.f8L.AcceptsReturn = True
		Me.f8L.BackColor = System.Drawing.SystemColors.Window
		Me.f8L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f8L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f8L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f8L, CType(12, Short))
		Me.f8L.Location = New System.Drawing.Point(8, 240)
		Me.f8L.MaxLength = 5
		Me.f8L.Name = "f8L"
		Me.f8L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f8L.Size = New System.Drawing.Size(225, 21)
		Me.f8L.TabIndex = 25
		'
		'f7L
		'
		Me.f7L.AcceptsReturn = True
		Me.f7L.BackColor = System.Drawing.SystemColors.Window
		Me.f7L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f7L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f7L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f7L, CType(11, Short))
		Me.f7L.Location = New System.Drawing.Point(292, 236)
		Me.f7L.MaxLength = 5
		Me.f7L.Name = "f7L"
		Me.f7L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f7L.Size = New System.Drawing.Size(225, 21)
		Me.f7L.TabIndex = 23
		'
		'f6L
		'
		Me.f6L.AcceptsReturn = True
		Me.f6L.BackColor = System.Drawing.SystemColors.Window
		Me.f6L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f6L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f6L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f6L, CType(10, Short))
		Me.f6L.Location = New System.Drawing.Point(8, 210)
		Me.f6L.MaxLength = 5
		Me.f6L.Name = "f6L"
		Me.f6L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f6L.Size = New System.Drawing.Size(225, 21)
		Me.f6L.TabIndex = 21
		'
		'f5L
		'
		Me.f5L.AcceptsReturn = True
		Me.f5L.BackColor = System.Drawing.SystemColors.Window
		Me.f5L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f5L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f5L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f5L, CType(9, Short))
		Me.f5L.Location = New System.Drawing.Point(292, 207)
		Me.f5L.MaxLength = 5
		Me.f5L.Name = "f5L"
		Me.f5L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f5L.Size = New System.Drawing.Size(225, 21)
		Me.f5L.TabIndex = 19
		'
		'f4L
		'
		Me.f4L.AcceptsReturn = True
		Me.f4L.BackColor = System.Drawing.SystemColors.Window
		Me.f4L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f4L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f4L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f4L, CType(8, Short))
		Me.f4L.Location = New System.Drawing.Point(8, 183)
		Me.f4L.MaxLength = 5
		Me.f4L.Name = "f4L"
		Me.f4L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f4L.Size = New System.Drawing.Size(225, 21)
		Me.f4L.TabIndex = 17
		'
		'f3L
		'
		Me.f3L.AcceptsReturn = True
		Me.f3L.BackColor = System.Drawing.SystemColors.Window
		Me.f3L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f3L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f3L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f3L, CType(7, Short))
		Me.f3L.Location = New System.Drawing.Point(292, 180)
		Me.f3L.MaxLength = 5
		Me.f3L.Name = "f3L"
		Me.f3L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f3L.Size = New System.Drawing.Size(225, 21)
		Me.f3L.TabIndex = 15
		'
		'f2L
		'
		Me.f2L.AcceptsReturn = True
		Me.f2L.BackColor = System.Drawing.SystemColors.Window
		Me.f2L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f2L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f2L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f2L, CType(6, Short))
		Me.f2L.Location = New System.Drawing.Point(8, 154)
		Me.f2L.MaxLength = 5
		Me.f2L.Name = "f2L"
		Me.f2L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f2L.Size = New System.Drawing.Size(225, 21)
		Me.f2L.TabIndex = 13
		'
		'f1L
		'
		Me.f1L.AcceptsReturn = True
		Me.f1L.BackColor = System.Drawing.SystemColors.Window
		Me.f1L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.f1L.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.f1L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.f1L, CType(5, Short))
		Me.f1L.Location = New System.Drawing.Point(292, 153)
		Me.f1L.MaxLength = 5
		Me.f1L.Name = "f1L"
		Me.f1L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f1L.Size = New System.Drawing.Size(225, 21)
		Me.f1L.TabIndex = 11
		'
		'Delemiter
		'
		Me.Delemiter.AcceptsReturn = True
		Me.Delemiter.BackColor = System.Drawing.SystemColors.Window
		Me.Delemiter.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Delemiter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Delemiter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.Delemiter, CType(4, Short))
		Me.Delemiter.Location = New System.Drawing.Point(153, 112)
		Me.Delemiter.MaxLength = 5
		Me.Delemiter.Name = "Delemiter"
		Me.Delemiter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Delemiter.Size = New System.Drawing.Size(225, 21)
		Me.Delemiter.TabIndex = 9
		'
		'RecordLen
		'
		Me.RecordLen.AcceptsReturn = True
		Me.RecordLen.BackColor = System.Drawing.SystemColors.Window
		Me.RecordLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RecordLen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.RecordLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.RecordLen, CType(3, Short))
		Me.RecordLen.Location = New System.Drawing.Point(153, 85)
		Me.RecordLen.MaxLength = 5
		Me.RecordLen.Name = "RecordLen"
		Me.RecordLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RecordLen.Size = New System.Drawing.Size(225, 21)
		Me.RecordLen.TabIndex = 7
		'
		'Header
		'
		Me.Header.AcceptsReturn = True
		Me.Header.BackColor = System.Drawing.SystemColors.Window
		Me.Header.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Header.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.Header, CType(2, Short))
		Me.Header.Location = New System.Drawing.Point(153, 58)
		Me.Header.MaxLength = 5
		Me.Header.Name = "Header"
		Me.Header.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Header.Size = New System.Drawing.Size(225, 21)
		Me.Header.TabIndex = 5
		'
		'HourORMinute
		'
		Me.HourORMinute.AcceptsReturn = True
		Me.HourORMinute.BackColor = System.Drawing.SystemColors.Window
		Me.HourORMinute.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.HourORMinute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.HourORMinute.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.HourORMinute, CType(1, Short))
		Me.HourORMinute.Location = New System.Drawing.Point(153, 31)
		Me.HourORMinute.MaxLength = 5
		Me.HourORMinute.Name = "HourORMinute"
		Me.HourORMinute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HourORMinute.Size = New System.Drawing.Size(225, 21)
		Me.HourORMinute.TabIndex = 3
		'
		'IsYMinText
		'
		Me.IsYMinText.AcceptsReturn = True
		Me.IsYMinText.BackColor = System.Drawing.SystemColors.Window
		Me.IsYMinText.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IsYMinText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.IsYMinText.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.IsYMinText, CType(0, Short))
		Me.IsYMinText.Location = New System.Drawing.Point(153, 4)
		Me.IsYMinText.MaxLength = 5
		Me.IsYMinText.Name = "IsYMinText"
		Me.IsYMinText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IsYMinText.Size = New System.Drawing.Size(225, 21)
		Me.IsYMinText.TabIndex = 1
		'
		'_lblLabels_24
		'
		Me._lblLabels_24.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_24, CType(24, Short))
		Me._lblLabels_24.Location = New System.Drawing.Point(240, 413)
		Me._lblLabels_24.Name = "_lblLabels_24"
		Me._lblLabels_24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_24.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_24.TabIndex = 48
		Me._lblLabels_24.Text = "f20L:"
		'
		'_lblLabels_23
		'
		Me._lblLabels_23.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_23, CType(23, Short))
		Me._lblLabels_23.Location = New System.Drawing.Point(523, 412)
		Me._lblLabels_23.Name = "_lblLabels_23"
		Me._lblLabels_23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_23.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_23.TabIndex = 46
		Me._lblLabels_23.Text = "f19L:"
		'
		'_lblLabels_22
		'
		Me._lblLabels_22.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_22, CType(22, Short))
		Me._lblLabels_22.Location = New System.Drawing.Point(240, 386)
		Me._lblLabels_22.Name = "_lblLabels_22"
		Me._lblLabels_22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_22.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_22.TabIndex = 45
		Me._lblLabels_22.Text = "f18L:"
		'
		'_lblLabels_21
		'
		Me._lblLabels_21.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_21, CType(21, Short))
		Me._lblLabels_21.Location = New System.Drawing.Point(523, 385)
		Me._lblLabels_21.Name = "_lblLabels_21"
		Me._lblLabels_21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_21.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_21.TabIndex = 42
		Me._lblLabels_21.Text = "f17L:"
		'
		'_lblLabels_20
		'
		Me._lblLabels_20.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_20, CType(20, Short))
		Me._lblLabels_20.Location = New System.Drawing.Point(240, 355)
		Me._lblLabels_20.Name = "_lblLabels_20"
		Me._lblLabels_20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_20.Size = New System.Drawing.Size(39, 17)
		Me._lblLabels_20.TabIndex = 40
		Me._lblLabels_20.Text = "f16L:"
		'
		'_lblLabels_19
		'
		Me._lblLabels_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_19, CType(19, Short))
		Me._lblLabels_19.Location = New System.Drawing.Point(523, 356)
		Me._lblLabels_19.Name = "_lblLabels_19"
		Me._lblLabels_19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_19.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_19.TabIndex = 38
		Me._lblLabels_19.Text = "f15L:"
		'
		'_lblLabels_18
		'
		Me._lblLabels_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_18, CType(18, Short))
		Me._lblLabels_18.Location = New System.Drawing.Point(240, 328)
		Me._lblLabels_18.Name = "_lblLabels_18"
		Me._lblLabels_18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_18.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_18.TabIndex = 36
		Me._lblLabels_18.Text = "f14L:"
		'
		'_lblLabels_17
		'
		Me._lblLabels_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_17, CType(17, Short))
		Me._lblLabels_17.Location = New System.Drawing.Point(523, 325)
		Me._lblLabels_17.Name = "_lblLabels_17"
		Me._lblLabels_17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_17.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_17.TabIndex = 34
		Me._lblLabels_17.Text = "f13L:"
		'
		'_lblLabels_16
		'
		Me._lblLabels_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_16, CType(16, Short))
		Me._lblLabels_16.Location = New System.Drawing.Point(240, 301)
		Me._lblLabels_16.Name = "_lblLabels_16"
		Me._lblLabels_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_16.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_16.TabIndex = 32
		Me._lblLabels_16.Text = "f12L:"
		'
		'_lblLabels_15
		'
		Me._lblLabels_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_15, CType(15, Short))
		Me._lblLabels_15.Location = New System.Drawing.Point(523, 298)
		Me._lblLabels_15.Name = "_lblLabels_15"
		Me._lblLabels_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_15.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_15.TabIndex = 30
		Me._lblLabels_15.Text = "f11L:"
		'
		'_lblLabels_14
		'
		Me._lblLabels_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_14, CType(14, Short))
		Me._lblLabels_14.Location = New System.Drawing.Point(240, 268)
		Me._lblLabels_14.Name = "_lblLabels_14"
		Me._lblLabels_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_14.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_14.TabIndex = 28
		Me._lblLabels_14.Text = "f10L:"
		'
		'_lblLabels_13
		'
		Me._lblLabels_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_13, CType(13, Short))
		Me._lblLabels_13.Location = New System.Drawing.Point(523, 268)
		Me._lblLabels_13.Name = "_lblLabels_13"
		Me._lblLabels_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_13.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_13.TabIndex = 26
		Me._lblLabels_13.Text = "f9L:"
		'
		'_lblLabels_12
		'
		Me._lblLabels_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_12, CType(12, Short))
		Me._lblLabels_12.Location = New System.Drawing.Point(240, 237)
		Me._lblLabels_12.Name = "_lblLabels_12"
		Me._lblLabels_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_12.Size = New System.Drawing.Size(39, 17)
		Me._lblLabels_12.TabIndex = 24
		Me._lblLabels_12.Text = "f8L:"
		'
		'_lblLabels_11
		'
		Me._lblLabels_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_11, CType(11, Short))
		Me._lblLabels_11.Location = New System.Drawing.Point(523, 240)
		Me._lblLabels_11.Name = "_lblLabels_11"
		Me._lblLabels_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_11.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_11.TabIndex = 22
		Me._lblLabels_11.Text = "f7L:"
		'
		'_lblLabels_10
		'
		Me._lblLabels_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_10, CType(10, Short))
		Me._lblLabels_10.Location = New System.Drawing.Point(240, 210)
		Me._lblLabels_10.Name = "_lblLabels_10"
		Me._lblLabels_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_10.Size = New System.Drawing.Size(39, 17)
		Me._lblLabels_10.TabIndex = 20
		Me._lblLabels_10.Text = "f6L:"
		'
		'_lblLabels_9
		'
		Me._lblLabels_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_9, CType(9, Short))
		Me._lblLabels_9.Location = New System.Drawing.Point(523, 213)
		Me._lblLabels_9.Name = "_lblLabels_9"
		Me._lblLabels_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_9.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_9.TabIndex = 18
		Me._lblLabels_9.Text = "f5L:"
		'
		'_lblLabels_8
		'
		Me._lblLabels_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_8, CType(8, Short))
		Me._lblLabels_8.Location = New System.Drawing.Point(240, 183)
		Me._lblLabels_8.Name = "_lblLabels_8"
		Me._lblLabels_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_8.Size = New System.Drawing.Size(39, 17)
		Me._lblLabels_8.TabIndex = 16
		Me._lblLabels_8.Text = "f4L:"
		'
		'_lblLabels_7
		'
		Me._lblLabels_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_7, CType(7, Short))
		Me._lblLabels_7.Location = New System.Drawing.Point(523, 183)
		Me._lblLabels_7.Name = "_lblLabels_7"
		Me._lblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_7.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_7.TabIndex = 14
		Me._lblLabels_7.Text = "f3L:"
		'
		'_lblLabels_6
		'
		Me._lblLabels_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_6, CType(6, Short))
		Me._lblLabels_6.Location = New System.Drawing.Point(240, 154)
		Me._lblLabels_6.Name = "_lblLabels_6"
		Me._lblLabels_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_6.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_6.TabIndex = 12
		Me._lblLabels_6.Text = "f2L:"
		'
		'_lblLabels_5
		'
		Me._lblLabels_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_5, CType(5, Short))
		Me._lblLabels_5.Location = New System.Drawing.Point(523, 154)
		Me._lblLabels_5.Name = "_lblLabels_5"
		Me._lblLabels_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_5.Size = New System.Drawing.Size(42, 17)
		Me._lblLabels_5.TabIndex = 10
		Me._lblLabels_5.Text = "f1L:"
		'
		'_lblLabels_4
		'
		Me._lblLabels_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_4, CType(4, Short))
		Me._lblLabels_4.Location = New System.Drawing.Point(419, 115)
		Me._lblLabels_4.Name = "_lblLabels_4"
		Me._lblLabels_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_4.Size = New System.Drawing.Size(69, 17)
		Me._lblLabels_4.TabIndex = 8
		Me._lblLabels_4.Text = "Delemiter:"
		'
		'_lblLabels_3
		'
		Me._lblLabels_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_3, CType(3, Short))
		Me._lblLabels_3.Location = New System.Drawing.Point(384, 88)
		Me._lblLabels_3.Name = "_lblLabels_3"
		Me._lblLabels_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_3.Size = New System.Drawing.Size(101, 17)
		Me._lblLabels_3.TabIndex = 6
		Me._lblLabels_3.Text = "RecordLen:"
		'
		'_lblLabels_2
		'
		Me._lblLabels_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_2, CType(2, Short))
		Me._lblLabels_2.Location = New System.Drawing.Point(384, 61)
		Me._lblLabels_2.Name = "_lblLabels_2"
		Me._lblLabels_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_2.Size = New System.Drawing.Size(104, 17)
		Me._lblLabels_2.TabIndex = 4
		Me._lblLabels_2.Text = "Header:"
		'
		'_lblLabels_1
		'
		Me._lblLabels_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_1, CType(1, Short))
		Me._lblLabels_1.Location = New System.Drawing.Point(406, 34)
		Me._lblLabels_1.Name = "_lblLabels_1"
		Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_1.Size = New System.Drawing.Size(82, 17)
		Me._lblLabels_1.TabIndex = 2
		Me._lblLabels_1.Text = "HourORMinute:"
		'
		'_lblLabels_0
		'
		Me._lblLabels_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_0, CType(0, Short))
		Me._lblLabels_0.Location = New System.Drawing.Point(419, 7)
		Me._lblLabels_0.Name = "_lblLabels_0"
		Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblLabels_0.Size = New System.Drawing.Size(69, 17)
		Me._lblLabels_0.TabIndex = 0
		Me._lblLabels_0.Text = "IsYMinText:"
		'
		'frmP_ActionSetup
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(589, 477)
		Me.Controls.Add(Me.f18L)
		Me.Controls.Add(Me.cmdUpdate)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.f20L)
		Me.Controls.Add(Me.f19L)
		Me.Controls.Add(Me.f17L)
		Me.Controls.Add(Me.f16L)
		Me.Controls.Add(Me.f15L)
		Me.Controls.Add(Me.f14L)
		Me.Controls.Add(Me.f13L)
		Me.Controls.Add(Me.f12L)
		Me.Controls.Add(Me.f11L)
		Me.Controls.Add(Me.f10L)
		Me.Controls.Add(Me.f9L)
		Me.Controls.Add(Me.f8L)
		Me.Controls.Add(Me.f7L)
		Me.Controls.Add(Me.f6L)
		Me.Controls.Add(Me.f5L)
		Me.Controls.Add(Me.f4L)
		Me.Controls.Add(Me.f3L)
		Me.Controls.Add(Me.f2L)
		Me.Controls.Add(Me.f1L)
		Me.Controls.Add(Me.Delemiter)
		Me.Controls.Add(Me.RecordLen)
		Me.Controls.Add(Me.Header)
		Me.Controls.Add(Me.HourORMinute)
		Me.Controls.Add(Me.IsYMinText)
		Me.Controls.Add(Me._lblLabels_24)
		Me.Controls.Add(Me._lblLabels_23)
		Me.Controls.Add(Me._lblLabels_22)
		Me.Controls.Add(Me._lblLabels_21)
		Me.Controls.Add(Me._lblLabels_20)
		Me.Controls.Add(Me._lblLabels_19)
		Me.Controls.Add(Me._lblLabels_18)
		Me.Controls.Add(Me._lblLabels_17)
		Me.Controls.Add(Me._lblLabels_16)
		Me.Controls.Add(Me._lblLabels_15)
		Me.Controls.Add(Me._lblLabels_14)
		Me.Controls.Add(Me._lblLabels_13)
		Me.Controls.Add(Me._lblLabels_12)
		Me.Controls.Add(Me._lblLabels_11)
		Me.Controls.Add(Me._lblLabels_10)
		Me.Controls.Add(Me._lblLabels_9)
		Me.Controls.Add(Me._lblLabels_8)
		Me.Controls.Add(Me._lblLabels_7)
		Me.Controls.Add(Me._lblLabels_6)
		Me.Controls.Add(Me._lblLabels_5)
		Me.Controls.Add(Me._lblLabels_4)
		Me.Controls.Add(Me._lblLabels_3)
		Me.Controls.Add(Me._lblLabels_2)
		Me.Controls.Add(Me._lblLabels_1)
		Me.Controls.Add(Me._lblLabels_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(73, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmP_ActionSetup"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "فرمت فایلTEXT"
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtFields, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents datPrimaryRS As System.Windows.Forms.BindingSource
#End Region 
End Class
