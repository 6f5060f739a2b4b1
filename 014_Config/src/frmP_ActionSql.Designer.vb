<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmP_ActionSql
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
	Public WithEvents Yeeaar As System.Windows.Forms.TextBox
	Public WithEvents Moonth As System.Windows.Forms.TextBox
	Public WithEvents Pcode As System.Windows.Forms.TextBox
	Public WithEvents Work As System.Windows.Forms.TextBox
	Public WithEvents Over As System.Windows.Forms.TextBox
	Public WithEvents Night As System.Windows.Forms.TextBox
	Public WithEvents DefWork As System.Windows.Forms.TextBox
	Public WithEvents VacWiths As System.Windows.Forms.TextBox
	Public WithEvents VacNons As System.Windows.Forms.TextBox
	Public WithEvents Absence As System.Windows.Forms.TextBox
	Public WithEvents Friday As System.Windows.Forms.TextBox
	Public WithEvents Disease As System.Windows.Forms.TextBox
	Public WithEvents Trafic As System.Windows.Forms.TextBox
	Public WithEvents Lunch As System.Windows.Forms.TextBox
	Public WithEvents DefLunch As System.Windows.Forms.TextBox
	Public WithEvents Mision As System.Windows.Forms.TextBox
	Public WithEvents PrePay As System.Windows.Forms.TextBox
	Public WithEvents Shift As System.Windows.Forms.TextBox
	Public WithEvents Seek As System.Windows.Forms.TextBox
	Public WithEvents IsCalc As System.Windows.Forms.TextBox
	Public WithEvents OverHoliday As System.Windows.Forms.TextBox
	Public WithEvents _lblLabels_0 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_5 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_7 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_8 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_9 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_10 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_11 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_12 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_13 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_14 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_15 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_16 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_17 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_18 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_19 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_20 As System.Windows.Forms.Label
	Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtFields As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP_ActionSql))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Yeeaar = New System.Windows.Forms.TextBox
        Me.Moonth = New System.Windows.Forms.TextBox
        Me.Pcode = New System.Windows.Forms.TextBox
        Me.Work = New System.Windows.Forms.TextBox
        Me.Over = New System.Windows.Forms.TextBox
        Me.Night = New System.Windows.Forms.TextBox
        Me.DefWork = New System.Windows.Forms.TextBox
        Me.VacWiths = New System.Windows.Forms.TextBox
        Me.VacNons = New System.Windows.Forms.TextBox
        Me.Absence = New System.Windows.Forms.TextBox
        Me.Friday = New System.Windows.Forms.TextBox
        Me.Disease = New System.Windows.Forms.TextBox
        Me.Trafic = New System.Windows.Forms.TextBox
        Me.Lunch = New System.Windows.Forms.TextBox
        Me.DefLunch = New System.Windows.Forms.TextBox
        Me.Mision = New System.Windows.Forms.TextBox
        Me.PrePay = New System.Windows.Forms.TextBox
        Me.Shift = New System.Windows.Forms.TextBox
        Me.Seek = New System.Windows.Forms.TextBox
        Me.IsCalc = New System.Windows.Forms.TextBox
        Me.OverHoliday = New System.Windows.Forms.TextBox
        Me._lblLabels_0 = New System.Windows.Forms.Label
        Me._lblLabels_1 = New System.Windows.Forms.Label
        Me._lblLabels_2 = New System.Windows.Forms.Label
        Me._lblLabels_3 = New System.Windows.Forms.Label
        Me._lblLabels_4 = New System.Windows.Forms.Label
        Me._lblLabels_5 = New System.Windows.Forms.Label
        Me._lblLabels_6 = New System.Windows.Forms.Label
        Me._lblLabels_7 = New System.Windows.Forms.Label
        Me._lblLabels_8 = New System.Windows.Forms.Label
        Me._lblLabels_9 = New System.Windows.Forms.Label
        Me._lblLabels_10 = New System.Windows.Forms.Label
        Me._lblLabels_11 = New System.Windows.Forms.Label
        Me._lblLabels_12 = New System.Windows.Forms.Label
        Me._lblLabels_13 = New System.Windows.Forms.Label
        Me._lblLabels_14 = New System.Windows.Forms.Label
        Me._lblLabels_15 = New System.Windows.Forms.Label
        Me._lblLabels_16 = New System.Windows.Forms.Label
        Me._lblLabels_17 = New System.Windows.Forms.Label
        Me._lblLabels_18 = New System.Windows.Forms.Label
        Me._lblLabels_19 = New System.Windows.Forms.Label
        Me._lblLabels_20 = New System.Windows.Forms.Label
        Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtFields = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.datPrimaryRS = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.NCOther1 = New System.Windows.Forms.TextBox
        Me.ShiftTime = New System.Windows.Forms.TextBox
        Me.NCOther2 = New System.Windows.Forms.TextBox
        Me.NCOther3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
        Me.cmdUpdate.Location = New System.Drawing.Point(92, 355)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(65, 35)
        Me.cmdUpdate.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.cmdUpdate, "ثبت")
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(12, 355)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(65, 35)
        Me.cmdClose.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.cmdClose, "خروج")
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Yeeaar
        '
        Me.Yeeaar.AcceptsReturn = True
        Me.Yeeaar.BackColor = System.Drawing.SystemColors.Window
        Me.Yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yeeaar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Yeeaar, CType(0, Short))
        Me.Yeeaar.Location = New System.Drawing.Point(346, 6)
        Me.Yeeaar.MaxLength = 20
        Me.Yeeaar.Name = "Yeeaar"
        Me.Yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yeeaar.Size = New System.Drawing.Size(225, 20)
        Me.Yeeaar.TabIndex = 20
        '
        'Moonth
        '
        Me.Moonth.AcceptsReturn = True
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Moonth, CType(1, Short))
        Me.Moonth.Location = New System.Drawing.Point(8, 6)
        Me.Moonth.MaxLength = 20
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Moonth.Size = New System.Drawing.Size(225, 20)
        Me.Moonth.TabIndex = 19
        '
        'Pcode
        '
        Me.Pcode.AcceptsReturn = True
        Me.Pcode.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Pcode, CType(2, Short))
        Me.Pcode.Location = New System.Drawing.Point(346, 29)
        Me.Pcode.MaxLength = 50
        Me.Pcode.Name = "Pcode"
        Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode.Size = New System.Drawing.Size(225, 20)
        Me.Pcode.TabIndex = 18
        '
        'Work
        '
        Me.Work.AcceptsReturn = True
        Me.Work.BackColor = System.Drawing.SystemColors.Window
        Me.Work.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Work.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Work, CType(3, Short))
        Me.Work.Location = New System.Drawing.Point(8, 28)
        Me.Work.MaxLength = 50
        Me.Work.Name = "Work"
        Me.Work.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Work.Size = New System.Drawing.Size(225, 20)
        Me.Work.TabIndex = 17
        '
        'Over
        '
        Me.Over.AcceptsReturn = True
        Me.Over.BackColor = System.Drawing.SystemColors.Window
        Me.Over.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Over.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Over, CType(4, Short))
        Me.Over.Location = New System.Drawing.Point(346, 54)
        Me.Over.MaxLength = 50
        Me.Over.Name = "Over"
        Me.Over.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Over.Size = New System.Drawing.Size(225, 20)
        Me.Over.TabIndex = 16
        '
        'Night
        '
        Me.Night.AcceptsReturn = True
        Me.Night.BackColor = System.Drawing.SystemColors.Window
        Me.Night.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Night.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Night, CType(5, Short))
        Me.Night.Location = New System.Drawing.Point(8, 53)
        Me.Night.MaxLength = 50
        Me.Night.Name = "Night"
        Me.Night.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Night.Size = New System.Drawing.Size(225, 20)
        Me.Night.TabIndex = 15
        '
        'DefWork
        '
        Me.DefWork.AcceptsReturn = True
        Me.DefWork.BackColor = System.Drawing.SystemColors.Window
        Me.DefWork.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefWork.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.DefWork, CType(6, Short))
        Me.DefWork.Location = New System.Drawing.Point(346, 79)
        Me.DefWork.MaxLength = 50
        Me.DefWork.Name = "DefWork"
        Me.DefWork.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DefWork.Size = New System.Drawing.Size(225, 20)
        Me.DefWork.TabIndex = 14
        '
        'VacWiths
        '
        Me.VacWiths.AcceptsReturn = True
        Me.VacWiths.BackColor = System.Drawing.SystemColors.Window
        Me.VacWiths.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VacWiths.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.VacWiths, CType(7, Short))
        Me.VacWiths.Location = New System.Drawing.Point(8, 80)
        Me.VacWiths.MaxLength = 50
        Me.VacWiths.Name = "VacWiths"
        Me.VacWiths.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VacWiths.Size = New System.Drawing.Size(225, 20)
        Me.VacWiths.TabIndex = 13
        '
        'VacNons
        '
        Me.VacNons.AcceptsReturn = True
        Me.VacNons.BackColor = System.Drawing.SystemColors.Window
        Me.VacNons.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VacNons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.VacNons, CType(8, Short))
        Me.VacNons.Location = New System.Drawing.Point(346, 104)
        Me.VacNons.MaxLength = 50
        Me.VacNons.Name = "VacNons"
        Me.VacNons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VacNons.Size = New System.Drawing.Size(225, 20)
        Me.VacNons.TabIndex = 12
        '
        'Absence
        '
        Me.Absence.AcceptsReturn = True
        Me.Absence.BackColor = System.Drawing.SystemColors.Window
        Me.Absence.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Absence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Absence, CType(9, Short))
        Me.Absence.Location = New System.Drawing.Point(8, 105)
        Me.Absence.MaxLength = 50
        Me.Absence.Name = "Absence"
        Me.Absence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Absence.Size = New System.Drawing.Size(225, 20)
        Me.Absence.TabIndex = 11
        '
        'Friday
        '
        Me.Friday.AcceptsReturn = True
        Me.Friday.BackColor = System.Drawing.SystemColors.Window
        Me.Friday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Friday.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Friday, CType(10, Short))
        Me.Friday.Location = New System.Drawing.Point(346, 129)
        Me.Friday.MaxLength = 50
        Me.Friday.Name = "Friday"
        Me.Friday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Friday.Size = New System.Drawing.Size(225, 20)
        Me.Friday.TabIndex = 10
        '
        'Disease
        '
        Me.Disease.AcceptsReturn = True
        Me.Disease.BackColor = System.Drawing.SystemColors.Window
        Me.Disease.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Disease.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Disease, CType(11, Short))
        Me.Disease.Location = New System.Drawing.Point(8, 132)
        Me.Disease.MaxLength = 50
        Me.Disease.Name = "Disease"
        Me.Disease.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Disease.Size = New System.Drawing.Size(225, 20)
        Me.Disease.TabIndex = 9
        '
        'Trafic
        '
        Me.Trafic.AcceptsReturn = True
        Me.Trafic.BackColor = System.Drawing.SystemColors.Window
        Me.Trafic.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Trafic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Trafic, CType(12, Short))
        Me.Trafic.Location = New System.Drawing.Point(346, 154)
        Me.Trafic.MaxLength = 50
        Me.Trafic.Name = "Trafic"
        Me.Trafic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Trafic.Size = New System.Drawing.Size(225, 20)
        Me.Trafic.TabIndex = 8
        '
        'Lunch
        '
        Me.Lunch.AcceptsReturn = True
        Me.Lunch.BackColor = System.Drawing.SystemColors.Window
        Me.Lunch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lunch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Lunch, CType(13, Short))
        Me.Lunch.Location = New System.Drawing.Point(8, 157)
        Me.Lunch.MaxLength = 50
        Me.Lunch.Name = "Lunch"
        Me.Lunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lunch.Size = New System.Drawing.Size(225, 20)
        Me.Lunch.TabIndex = 7
        '
        'DefLunch
        '
        Me.DefLunch.AcceptsReturn = True
        Me.DefLunch.BackColor = System.Drawing.SystemColors.Window
        Me.DefLunch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefLunch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.DefLunch, CType(14, Short))
        Me.DefLunch.Location = New System.Drawing.Point(346, 179)
        Me.DefLunch.MaxLength = 50
        Me.DefLunch.Name = "DefLunch"
        Me.DefLunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DefLunch.Size = New System.Drawing.Size(225, 20)
        Me.DefLunch.TabIndex = 6
        '
        'Mision
        '
        Me.Mision.AcceptsReturn = True
        Me.Mision.BackColor = System.Drawing.SystemColors.Window
        Me.Mision.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mision.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Mision, CType(15, Short))
        Me.Mision.Location = New System.Drawing.Point(8, 182)
        Me.Mision.MaxLength = 50
        Me.Mision.Name = "Mision"
        Me.Mision.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mision.Size = New System.Drawing.Size(225, 20)
        Me.Mision.TabIndex = 5
        '
        'PrePay
        '
        Me.PrePay.AcceptsReturn = True
        Me.PrePay.BackColor = System.Drawing.SystemColors.Window
        Me.PrePay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrePay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.PrePay, CType(16, Short))
        Me.PrePay.Location = New System.Drawing.Point(346, 204)
        Me.PrePay.MaxLength = 50
        Me.PrePay.Name = "PrePay"
        Me.PrePay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrePay.Size = New System.Drawing.Size(225, 20)
        Me.PrePay.TabIndex = 4
        '
        'Shift
        '
        Me.Shift.AcceptsReturn = True
        Me.Shift.BackColor = System.Drawing.SystemColors.Window
        Me.Shift.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Shift.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Shift, CType(17, Short))
        Me.Shift.Location = New System.Drawing.Point(8, 207)
        Me.Shift.MaxLength = 50
        Me.Shift.Name = "Shift"
        Me.Shift.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Shift.Size = New System.Drawing.Size(225, 20)
        Me.Shift.TabIndex = 3
        '
        'Seek
        '
        Me.Seek.AcceptsReturn = True
        Me.Seek.BackColor = System.Drawing.SystemColors.Window
        Me.Seek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Seek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.Seek, CType(18, Short))
        Me.Seek.Location = New System.Drawing.Point(346, 229)
        Me.Seek.MaxLength = 50
        Me.Seek.Name = "Seek"
        Me.Seek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Seek.Size = New System.Drawing.Size(225, 20)
        Me.Seek.TabIndex = 2
        '
        'IsCalc
        '
        Me.IsCalc.AcceptsReturn = True
        Me.IsCalc.BackColor = System.Drawing.SystemColors.Window
        Me.IsCalc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IsCalc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.IsCalc, CType(19, Short))
        Me.IsCalc.Location = New System.Drawing.Point(8, 232)
        Me.IsCalc.MaxLength = 50
        Me.IsCalc.Name = "IsCalc"
        Me.IsCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IsCalc.Size = New System.Drawing.Size(225, 20)
        Me.IsCalc.TabIndex = 1
        '
        'OverHoliday
        '
        Me.OverHoliday.AcceptsReturn = True
        Me.OverHoliday.BackColor = System.Drawing.SystemColors.Window
        Me.OverHoliday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OverHoliday.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFields.SetIndex(Me.OverHoliday, CType(20, Short))
        Me.OverHoliday.Location = New System.Drawing.Point(346, 254)
        Me.OverHoliday.MaxLength = 50
        Me.OverHoliday.Name = "OverHoliday"
        Me.OverHoliday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OverHoliday.Size = New System.Drawing.Size(225, 20)
        Me.OverHoliday.TabIndex = 0
        '
        '_lblLabels_0
        '
        Me._lblLabels_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_0, CType(0, Short))
        Me._lblLabels_0.Location = New System.Drawing.Point(574, 9)
        Me._lblLabels_0.Name = "_lblLabels_0"
        Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_0.Size = New System.Drawing.Size(66, 17)
        Me._lblLabels_0.TabIndex = 41
        Me._lblLabels_0.Text = "سال:"
        '
        '_lblLabels_1
        '
        Me._lblLabels_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_1, CType(1, Short))
        Me._lblLabels_1.Location = New System.Drawing.Point(240, 9)
        Me._lblLabels_1.Name = "_lblLabels_1"
        Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_1.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_1.TabIndex = 40
        Me._lblLabels_1.Text = "ماه:"
        '
        '_lblLabels_2
        '
        Me._lblLabels_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_2, CType(2, Short))
        Me._lblLabels_2.Location = New System.Drawing.Point(574, 32)
        Me._lblLabels_2.Name = "_lblLabels_2"
        Me._lblLabels_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_2.Size = New System.Drawing.Size(66, 17)
        Me._lblLabels_2.TabIndex = 39
        Me._lblLabels_2.Text = "كدپرسنلي:"
        '
        '_lblLabels_3
        '
        Me._lblLabels_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_3, CType(3, Short))
        Me._lblLabels_3.Location = New System.Drawing.Point(240, 28)
        Me._lblLabels_3.Name = "_lblLabels_3"
        Me._lblLabels_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_3.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_3.TabIndex = 38
        Me._lblLabels_3.Text = "كار:"
        '
        '_lblLabels_4
        '
        Me._lblLabels_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_4, CType(4, Short))
        Me._lblLabels_4.Location = New System.Drawing.Point(574, 56)
        Me._lblLabels_4.Name = "_lblLabels_4"
        Me._lblLabels_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_4.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_4.TabIndex = 37
        Me._lblLabels_4.Text = ":اضافه كاري"
        '
        '_lblLabels_5
        '
        Me._lblLabels_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_5, CType(5, Short))
        Me._lblLabels_5.Location = New System.Drawing.Point(240, 57)
        Me._lblLabels_5.Name = "_lblLabels_5"
        Me._lblLabels_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_5.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_5.TabIndex = 36
        Me._lblLabels_5.Text = "شبكاري:"
        '
        '_lblLabels_6
        '
        Me._lblLabels_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_6, CType(6, Short))
        Me._lblLabels_6.Location = New System.Drawing.Point(574, 80)
        Me._lblLabels_6.Name = "_lblLabels_6"
        Me._lblLabels_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_6.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_6.TabIndex = 35
        Me._lblLabels_6.Text = "DefWork:"
        '
        '_lblLabels_7
        '
        Me._lblLabels_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_7, CType(7, Short))
        Me._lblLabels_7.Location = New System.Drawing.Point(240, 82)
        Me._lblLabels_7.Name = "_lblLabels_7"
        Me._lblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_7.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_7.TabIndex = 34
        Me._lblLabels_7.Text = "VacWiths:"
        '
        '_lblLabels_8
        '
        Me._lblLabels_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_8, CType(8, Short))
        Me._lblLabels_8.Location = New System.Drawing.Point(574, 106)
        Me._lblLabels_8.Name = "_lblLabels_8"
        Me._lblLabels_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_8.Size = New System.Drawing.Size(66, 17)
        Me._lblLabels_8.TabIndex = 33
        Me._lblLabels_8.Text = "VacNons:"
        '
        '_lblLabels_9
        '
        Me._lblLabels_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_9, CType(9, Short))
        Me._lblLabels_9.Location = New System.Drawing.Point(240, 108)
        Me._lblLabels_9.Name = "_lblLabels_9"
        Me._lblLabels_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_9.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_9.TabIndex = 32
        Me._lblLabels_9.Text = "Absence:"
        '
        '_lblLabels_10
        '
        Me._lblLabels_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_10, CType(10, Short))
        Me._lblLabels_10.Location = New System.Drawing.Point(574, 131)
        Me._lblLabels_10.Name = "_lblLabels_10"
        Me._lblLabels_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_10.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_10.TabIndex = 31
        Me._lblLabels_10.Text = "تعطيل كاري"
        '
        '_lblLabels_11
        '
        Me._lblLabels_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_11, CType(11, Short))
        Me._lblLabels_11.Location = New System.Drawing.Point(240, 134)
        Me._lblLabels_11.Name = "_lblLabels_11"
        Me._lblLabels_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_11.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_11.TabIndex = 30
        Me._lblLabels_11.Text = "Disease:"
        '
        '_lblLabels_12
        '
        Me._lblLabels_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_12, CType(12, Short))
        Me._lblLabels_12.Location = New System.Drawing.Point(574, 156)
        Me._lblLabels_12.Name = "_lblLabels_12"
        Me._lblLabels_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_12.Size = New System.Drawing.Size(66, 17)
        Me._lblLabels_12.TabIndex = 29
        Me._lblLabels_12.Text = "Trafic:"
        '
        '_lblLabels_13
        '
        Me._lblLabels_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_13, CType(13, Short))
        Me._lblLabels_13.Location = New System.Drawing.Point(239, 157)
        Me._lblLabels_13.Name = "_lblLabels_13"
        Me._lblLabels_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_13.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_13.TabIndex = 28
        Me._lblLabels_13.Text = "Lunch:"
        '
        '_lblLabels_14
        '
        Me._lblLabels_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_14, CType(14, Short))
        Me._lblLabels_14.Location = New System.Drawing.Point(574, 182)
        Me._lblLabels_14.Name = "_lblLabels_14"
        Me._lblLabels_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_14.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_14.TabIndex = 27
        Me._lblLabels_14.Text = "DefLunch:"
        '
        '_lblLabels_15
        '
        Me._lblLabels_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_15, CType(15, Short))
        Me._lblLabels_15.Location = New System.Drawing.Point(239, 185)
        Me._lblLabels_15.Name = "_lblLabels_15"
        Me._lblLabels_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_15.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_15.TabIndex = 26
        Me._lblLabels_15.Text = "Mision:"
        '
        '_lblLabels_16
        '
        Me._lblLabels_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_16, CType(16, Short))
        Me._lblLabels_16.Location = New System.Drawing.Point(574, 207)
        Me._lblLabels_16.Name = "_lblLabels_16"
        Me._lblLabels_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_16.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_16.TabIndex = 25
        Me._lblLabels_16.Text = "PrePay:"
        '
        '_lblLabels_17
        '
        Me._lblLabels_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_17, CType(17, Short))
        Me._lblLabels_17.Location = New System.Drawing.Point(239, 210)
        Me._lblLabels_17.Name = "_lblLabels_17"
        Me._lblLabels_17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_17.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_17.TabIndex = 24
        Me._lblLabels_17.Text = "Shift:"
        '
        '_lblLabels_18
        '
        Me._lblLabels_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_18, CType(18, Short))
        Me._lblLabels_18.Location = New System.Drawing.Point(574, 231)
        Me._lblLabels_18.Name = "_lblLabels_18"
        Me._lblLabels_18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_18.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_18.TabIndex = 23
        Me._lblLabels_18.Text = "Seek:"
        '
        '_lblLabels_19
        '
        Me._lblLabels_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_19, CType(19, Short))
        Me._lblLabels_19.Location = New System.Drawing.Point(239, 235)
        Me._lblLabels_19.Name = "_lblLabels_19"
        Me._lblLabels_19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_19.Size = New System.Drawing.Size(100, 17)
        Me._lblLabels_19.TabIndex = 22
        Me._lblLabels_19.Text = "IsCalc:"
        '
        '_lblLabels_20
        '
        Me._lblLabels_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels.SetIndex(Me._lblLabels_20, CType(20, Short))
        Me._lblLabels_20.Location = New System.Drawing.Point(574, 257)
        Me._lblLabels_20.Name = "_lblLabels_20"
        Me._lblLabels_20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblLabels_20.Size = New System.Drawing.Size(69, 17)
        Me._lblLabels_20.TabIndex = 21
        Me._lblLabels_20.Text = "OverHoliday:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(271, 260)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(69, 17)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "ShiftTime:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(574, 286)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "NCOther1:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(270, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(69, 17)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "NCOther2:"
        '
        'NCOther1
        '
        Me.NCOther1.AcceptsReturn = True
        Me.NCOther1.BackColor = System.Drawing.SystemColors.Window
        Me.NCOther1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NCOther1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NCOther1.Location = New System.Drawing.Point(346, 279)
        Me.NCOther1.MaxLength = 50
        Me.NCOther1.Name = "NCOther1"
        Me.NCOther1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NCOther1.Size = New System.Drawing.Size(225, 20)
        Me.NCOther1.TabIndex = 57
        '
        'ShiftTime
        '
        Me.ShiftTime.AcceptsReturn = True
        Me.ShiftTime.BackColor = System.Drawing.SystemColors.Window
        Me.ShiftTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ShiftTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ShiftTime.Location = New System.Drawing.Point(8, 257)
        Me.ShiftTime.MaxLength = 50
        Me.ShiftTime.Name = "ShiftTime"
        Me.ShiftTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShiftTime.Size = New System.Drawing.Size(225, 20)
        Me.ShiftTime.TabIndex = 58
        '
        'NCOther2
        '
        Me.NCOther2.AcceptsReturn = True
        Me.NCOther2.BackColor = System.Drawing.SystemColors.Window
        Me.NCOther2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NCOther2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NCOther2.Location = New System.Drawing.Point(8, 283)
        Me.NCOther2.MaxLength = 50
        Me.NCOther2.Name = "NCOther2"
        Me.NCOther2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NCOther2.Size = New System.Drawing.Size(225, 20)
        Me.NCOther2.TabIndex = 59
        '
        'NCOther3
        '
        Me.NCOther3.AcceptsReturn = True
        Me.NCOther3.BackColor = System.Drawing.SystemColors.Window
        Me.NCOther3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NCOther3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NCOther3.Location = New System.Drawing.Point(228, 314)
        Me.NCOther3.MaxLength = 50
        Me.NCOther3.Name = "NCOther3"
        Me.NCOther3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NCOther3.Size = New System.Drawing.Size(225, 20)
        Me.NCOther3.TabIndex = 61
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(459, 314)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(69, 17)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "NCOther3:"
        '
        'frmP_ActionSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(646, 396)
        Me.Controls.Add(Me.NCOther3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NCOther2)
        Me.Controls.Add(Me.ShiftTime)
        Me.Controls.Add(Me.NCOther1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Yeeaar)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.Pcode)
        Me.Controls.Add(Me.Work)
        Me.Controls.Add(Me.Over)
        Me.Controls.Add(Me.Night)
        Me.Controls.Add(Me.DefWork)
        Me.Controls.Add(Me.VacWiths)
        Me.Controls.Add(Me.VacNons)
        Me.Controls.Add(Me.Absence)
        Me.Controls.Add(Me.Friday)
        Me.Controls.Add(Me.Disease)
        Me.Controls.Add(Me.Trafic)
        Me.Controls.Add(Me.Lunch)
        Me.Controls.Add(Me.DefLunch)
        Me.Controls.Add(Me.Mision)
        Me.Controls.Add(Me.PrePay)
        Me.Controls.Add(Me.Shift)
        Me.Controls.Add(Me.Seek)
        Me.Controls.Add(Me.IsCalc)
        Me.Controls.Add(Me.OverHoliday)
        Me.Controls.Add(Me._lblLabels_0)
        Me.Controls.Add(Me._lblLabels_1)
        Me.Controls.Add(Me._lblLabels_2)
        Me.Controls.Add(Me._lblLabels_3)
        Me.Controls.Add(Me._lblLabels_4)
        Me.Controls.Add(Me._lblLabels_5)
        Me.Controls.Add(Me._lblLabels_6)
        Me.Controls.Add(Me._lblLabels_7)
        Me.Controls.Add(Me._lblLabels_8)
        Me.Controls.Add(Me._lblLabels_9)
        Me.Controls.Add(Me._lblLabels_10)
        Me.Controls.Add(Me._lblLabels_11)
        Me.Controls.Add(Me._lblLabels_12)
        Me.Controls.Add(Me._lblLabels_13)
        Me.Controls.Add(Me._lblLabels_14)
        Me.Controls.Add(Me._lblLabels_15)
        Me.Controls.Add(Me._lblLabels_16)
        Me.Controls.Add(Me._lblLabels_17)
        Me.Controls.Add(Me._lblLabels_18)
        Me.Controls.Add(Me._lblLabels_19)
        Me.Controls.Add(Me._lblLabels_20)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmP_ActionSql"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "P_ActionSql"
        CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents datPrimaryRS As System.Windows.Forms.BindingSource
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents NCOther1 As System.Windows.Forms.TextBox
    Public WithEvents ShiftTime As System.Windows.Forms.TextBox
    Public WithEvents NCOther2 As System.Windows.Forms.TextBox
    Public WithEvents NCOther3 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
#End Region
End Class
