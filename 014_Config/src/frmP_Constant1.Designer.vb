<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmP_Constant1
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
		Public WithEvents ShiftType As System.Windows.Forms.TextBox
	Public WithEvents GiftPayType As System.Windows.Forms.TextBox
	Public WithEvents dayofbuywork As System.Windows.Forms.TextBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
	Public WithEvents picButtons As System.Windows.Forms.Panel
	Public WithEvents MinDayBonAmnt As System.Windows.Forms.TextBox
    Public WithEvents CoeIncVac As System.Windows.Forms.TextBox
    Public WithEvents IsAdvandeMakeDoc As System.Windows.Forms.CheckBox
    Public WithEvents IsAdvanceAfterLoan As System.Windows.Forms.CheckBox
    Public WithEvents AdvancePercent As System.Windows.Forms.TextBox
    Public WithEvents DetailCredAdvance As System.Windows.Forms.TextBox
    Public WithEvents AstCredAdvance As System.Windows.Forms.TextBox
    Public WithEvents MaxDayInMonth12 As System.Windows.Forms.TextBox
    Public WithEvents _txtFields_42 As System.Windows.Forms.TextBox
    Public WithEvents _txtFields_41 As System.Windows.Forms.TextBox
    Public WithEvents _txtFields_40 As System.Windows.Forms.TextBox
    Public WithEvents FishReport As System.Windows.Forms.TextBox
    Public WithEvents motto As System.Windows.Forms.TextBox
    Public WithEvents coeOverHoliday As System.Windows.Forms.TextBox
    Public WithEvents DocDateDay As System.Windows.Forms.TextBox
    Public WithEvents KarAst As System.Windows.Forms.TextBox
    Public WithEvents IsOverLaw As System.Windows.Forms.TextBox
    Public WithEvents IsDetailAdvance As System.Windows.Forms.TextBox
    Public WithEvents AstAdvance As System.Windows.Forms.TextBox
    Public WithEvents CoeFriday As System.Windows.Forms.TextBox
    Public WithEvents VacTime As System.Windows.Forms.TextBox
    Public WithEvents TrainBoxPrcnt As System.Windows.Forms.TextBox
    Public WithEvents MaxYearGift As System.Windows.Forms.TextBox
    Public WithEvents NTaxYearGift As System.Windows.Forms.TextBox
    Public WithEvents TraficAmnt As System.Windows.Forms.TextBox
    Public WithEvents defLunch As System.Windows.Forms.TextBox
    Public WithEvents Lunch As System.Windows.Forms.TextBox
	Public WithEvents SinglBonAmnt As System.Windows.Forms.TextBox
	Public WithEvents MarideBonAmnt As System.Windows.Forms.TextBox
    Public WithEvents SuportFood As System.Windows.Forms.TextBox
	Public WithEvents SinglFood As System.Windows.Forms.TextBox
	Public WithEvents CoeAbsence As System.Windows.Forms.TextBox
	Public WithEvents CoeNight As System.Windows.Forms.TextBox
    Public WithEvents CoeOver As System.Windows.Forms.TextBox
    Public WithEvents CYear As System.Windows.Forms.TextBox
	Public WithEvents _lblLabels_19 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_15 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_27 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_28 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_31 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_32 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_33 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_36 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_38 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_39 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_40 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_41 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_42 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_43 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_44 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_45 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_46 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_49 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_50 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_18 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_17 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_16 As System.Windows.Forms.Label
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
	Public WithEvents _lblLabels_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_0 As System.Windows.Forms.Label
	Public WithEvents chkFields As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtFields As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP_Constant1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ShiftType = New System.Windows.Forms.TextBox
		Me.GiftPayType = New System.Windows.Forms.TextBox
		Me.dayofbuywork = New System.Windows.Forms.TextBox
		Me.picButtons = New System.Windows.Forms.Panel
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdUpdate = New System.Windows.Forms.Button
		Me.MinDayBonAmnt = New System.Windows.Forms.TextBox
		Me.CoeIncVac = New System.Windows.Forms.TextBox
		Me.IsAdvandeMakeDoc = New System.Windows.Forms.CheckBox
		Me.IsAdvanceAfterLoan = New System.Windows.Forms.CheckBox
		Me.AdvancePercent = New System.Windows.Forms.TextBox
		Me.DetailCredAdvance = New System.Windows.Forms.TextBox
		Me.AstCredAdvance = New System.Windows.Forms.TextBox
		Me.MaxDayInMonth12 = New System.Windows.Forms.TextBox
		Me._txtFields_42 = New System.Windows.Forms.TextBox
		Me._txtFields_41 = New System.Windows.Forms.TextBox
		Me._txtFields_40 = New System.Windows.Forms.TextBox
		Me.FishReport = New System.Windows.Forms.TextBox
		Me.motto = New System.Windows.Forms.TextBox
		Me.coeOverHoliday = New System.Windows.Forms.TextBox
		Me.DocDateDay = New System.Windows.Forms.TextBox
		Me.KarAst = New System.Windows.Forms.TextBox
		Me.IsOverLaw = New System.Windows.Forms.TextBox
		Me.IsDetailAdvance = New System.Windows.Forms.TextBox
		Me.AstAdvance = New System.Windows.Forms.TextBox
		Me.CoeFriday = New System.Windows.Forms.TextBox
		Me.VacTime = New System.Windows.Forms.TextBox
		Me.TrainBoxPrcnt = New System.Windows.Forms.TextBox
		Me.MaxYearGift = New System.Windows.Forms.TextBox
		Me.NTaxYearGift = New System.Windows.Forms.TextBox
		Me.TraficAmnt = New System.Windows.Forms.TextBox
		Me.defLunch = New System.Windows.Forms.TextBox
		Me.Lunch = New System.Windows.Forms.TextBox
		Me.SinglBonAmnt = New System.Windows.Forms.TextBox
		Me.MarideBonAmnt = New System.Windows.Forms.TextBox
		Me.SuportFood = New System.Windows.Forms.TextBox
		Me.SinglFood = New System.Windows.Forms.TextBox
		Me.CoeAbsence = New System.Windows.Forms.TextBox
		Me.CoeNight = New System.Windows.Forms.TextBox
		Me.CoeOver = New System.Windows.Forms.TextBox
		Me.CYear = New System.Windows.Forms.TextBox
		Me._lblLabels_19 = New System.Windows.Forms.Label
		Me._lblLabels_15 = New System.Windows.Forms.Label
		Me._lblLabels_27 = New System.Windows.Forms.Label
		Me._lblLabels_28 = New System.Windows.Forms.Label
		Me._lblLabels_31 = New System.Windows.Forms.Label
		Me._lblLabels_32 = New System.Windows.Forms.Label
		Me._lblLabels_33 = New System.Windows.Forms.Label
		Me._lblLabels_36 = New System.Windows.Forms.Label
		Me._lblLabels_38 = New System.Windows.Forms.Label
		Me._lblLabels_39 = New System.Windows.Forms.Label
		Me._lblLabels_40 = New System.Windows.Forms.Label
		Me._lblLabels_41 = New System.Windows.Forms.Label
		Me._lblLabels_42 = New System.Windows.Forms.Label
		Me._lblLabels_43 = New System.Windows.Forms.Label
		Me._lblLabels_44 = New System.Windows.Forms.Label
		Me._lblLabels_45 = New System.Windows.Forms.Label
		Me._lblLabels_46 = New System.Windows.Forms.Label
		Me._lblLabels_49 = New System.Windows.Forms.Label
		Me._lblLabels_50 = New System.Windows.Forms.Label
		Me._lblLabels_18 = New System.Windows.Forms.Label
		Me._lblLabels_17 = New System.Windows.Forms.Label
		Me._lblLabels_16 = New System.Windows.Forms.Label
		Me._lblLabels_13 = New System.Windows.Forms.Label
		Me._lblLabels_12 = New System.Windows.Forms.Label
		Me._lblLabels_11 = New System.Windows.Forms.Label
		Me._lblLabels_10 = New System.Windows.Forms.Label
		Me._lblLabels_9 = New System.Windows.Forms.Label
		Me._lblLabels_8 = New System.Windows.Forms.Label
		Me._lblLabels_7 = New System.Windows.Forms.Label
		Me._lblLabels_6 = New System.Windows.Forms.Label
		Me._lblLabels_5 = New System.Windows.Forms.Label
		Me._lblLabels_4 = New System.Windows.Forms.Label
		Me._lblLabels_3 = New System.Windows.Forms.Label
		Me._lblLabels_1 = New System.Windows.Forms.Label
		Me._lblLabels_0 = New System.Windows.Forms.Label
		Me.chkFields = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.txtFields = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.docautoflag = New System.Windows.Forms.CheckBox
		Me._lblLabels_14 = New System.Windows.Forms.Label
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.picButtons.SuspendLayout()
		CType(Me.chkFields, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtFields, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'ShiftType
		'
		Me.ShiftType.AcceptsReturn = True
		Me.ShiftType.BackColor = System.Drawing.SystemColors.Window
		Me.ShiftType.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ShiftType.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ShiftType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.ShiftType, CType(19, Short))
		Me.ShiftType.Location = New System.Drawing.Point(541, 363)
		Me.ShiftType.MaxLength = 0
		Me.ShiftType.Name = "ShiftType"
		Me.ShiftType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShiftType.Size = New System.Drawing.Size(75, 21)
		Me.ShiftType.TabIndex = 78
		Me.ShiftType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'GiftPayType
		'
		Me.GiftPayType.AcceptsReturn = True
		Me.GiftPayType.BackColor = System.Drawing.SystemColors.Window
		Me.GiftPayType.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.GiftPayType.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GiftPayType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.GiftPayType, CType(15, Short))
		Me.GiftPayType.Location = New System.Drawing.Point(274, 363)
		Me.GiftPayType.MaxLength = 0
		Me.GiftPayType.Name = "GiftPayType"
		Me.GiftPayType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GiftPayType.Size = New System.Drawing.Size(83, 21)
		Me.GiftPayType.TabIndex = 77
		Me.GiftPayType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'dayofbuywork
		'
		Me.dayofbuywork.AcceptsReturn = True
		Me.dayofbuywork.BackColor = System.Drawing.SystemColors.Window
		Me.dayofbuywork.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.dayofbuywork.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dayofbuywork.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.dayofbuywork, CType(14, Short))
		Me.dayofbuywork.Location = New System.Drawing.Point(274, 123)
		Me.dayofbuywork.MaxLength = 0
		Me.dayofbuywork.Name = "dayofbuywork"
		Me.dayofbuywork.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.dayofbuywork.Size = New System.Drawing.Size(83, 21)
		Me.dayofbuywork.TabIndex = 75
		Me.dayofbuywork.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'picButtons
		'
		Me.picButtons.BackColor = System.Drawing.SystemColors.Control
		Me.picButtons.Controls.Add(Me.cmdClose)
		Me.picButtons.Controls.Add(Me.cmdUpdate)
		Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
		Me.picButtons.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.picButtons.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picButtons.Location = New System.Drawing.Point(0, 393)
		Me.picButtons.Name = "picButtons"
		Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picButtons.Size = New System.Drawing.Size(793, 42)
		Me.picButtons.TabIndex = 45
		Me.picButtons.TabStop = True
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
		Me.cmdClose.Location = New System.Drawing.Point(12, 4)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(54, 32)
		Me.cmdClose.TabIndex = 59
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdUpdate
		'
		Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
		Me.cmdUpdate.Location = New System.Drawing.Point(76, 4)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUpdate.Size = New System.Drawing.Size(54, 32)
		Me.cmdUpdate.TabIndex = 57
		Me.cmdUpdate.UseVisualStyleBackColor = False
		'
		'MinDayBonAmnt
		'
		Me.MinDayBonAmnt.BackColor = System.Drawing.SystemColors.Window
		Me.MinDayBonAmnt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MinDayBonAmnt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MinDayBonAmnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.MinDayBonAmnt, CType(50, Short))
		Me.MinDayBonAmnt.Location = New System.Drawing.Point(274, 153)
		Me.MinDayBonAmnt.MaxLength = 0
		Me.MinDayBonAmnt.Name = "MinDayBonAmnt"
		Me.MinDayBonAmnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MinDayBonAmnt.Size = New System.Drawing.Size(83, 21)
		Me.MinDayBonAmnt.TabIndex = 32
		Me.MinDayBonAmnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CoeIncVac
		'
		Me.CoeIncVac.AcceptsReturn = True
		Me.CoeIncVac.BackColor = System.Drawing.SystemColors.Window
		Me.CoeIncVac.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeIncVac.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CoeIncVac.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.CoeIncVac, CType(49, Short))
		Me.CoeIncVac.Location = New System.Drawing.Point(3, 333)
		Me.CoeIncVac.MaxLength = 0
		Me.CoeIncVac.Name = "CoeIncVac"
		Me.CoeIncVac.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeIncVac.Size = New System.Drawing.Size(87, 21)
		Me.CoeIncVac.TabIndex = 53
		Me.CoeIncVac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'IsAdvandeMakeDoc
		'
		Me.IsAdvandeMakeDoc.BackColor = System.Drawing.SystemColors.Control
		Me.IsAdvandeMakeDoc.Cursor = System.Windows.Forms.Cursors.Default
		Me.IsAdvandeMakeDoc.Dock = System.Windows.Forms.DockStyle.Fill
		Me.IsAdvandeMakeDoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFields.SetIndex(Me.IsAdvandeMakeDoc, CType(48, Short))
		Me.IsAdvandeMakeDoc.Location = New System.Drawing.Point(3, 303)
		Me.IsAdvandeMakeDoc.Name = "IsAdvandeMakeDoc"
		Me.IsAdvandeMakeDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IsAdvandeMakeDoc.Size = New System.Drawing.Size(87, 24)
		Me.IsAdvandeMakeDoc.TabIndex = 50
		Me.IsAdvandeMakeDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.IsAdvandeMakeDoc.UseVisualStyleBackColor = False
		'
		'IsAdvanceAfterLoan
		'
		Me.IsAdvanceAfterLoan.BackColor = System.Drawing.SystemColors.Control
		Me.IsAdvanceAfterLoan.Cursor = System.Windows.Forms.Cursors.Default
		Me.IsAdvanceAfterLoan.Dock = System.Windows.Forms.DockStyle.Fill
		Me.IsAdvanceAfterLoan.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFields.SetIndex(Me.IsAdvanceAfterLoan, CType(47, Short))
		Me.IsAdvanceAfterLoan.Location = New System.Drawing.Point(3, 273)
		Me.IsAdvanceAfterLoan.Name = "IsAdvanceAfterLoan"
		Me.IsAdvanceAfterLoan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IsAdvanceAfterLoan.Size = New System.Drawing.Size(87, 24)
		Me.IsAdvanceAfterLoan.TabIndex = 48
		Me.IsAdvanceAfterLoan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.IsAdvanceAfterLoan.UseVisualStyleBackColor = False
		'
		'AdvancePercent
		'
		Me.AdvancePercent.AcceptsReturn = True
		Me.AdvancePercent.BackColor = System.Drawing.SystemColors.Window
		Me.AdvancePercent.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AdvancePercent.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AdvancePercent.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.AdvancePercent, CType(46, Short))
		Me.AdvancePercent.Location = New System.Drawing.Point(274, 243)
		Me.AdvancePercent.MaxLength = 0
		Me.AdvancePercent.Name = "AdvancePercent"
		Me.AdvancePercent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AdvancePercent.Size = New System.Drawing.Size(83, 21)
		Me.AdvancePercent.TabIndex = 35
		Me.AdvancePercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DetailCredAdvance
		'
		Me.DetailCredAdvance.AcceptsReturn = True
		Me.DetailCredAdvance.BackColor = System.Drawing.SystemColors.Window
		Me.DetailCredAdvance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailCredAdvance.Dock = System.Windows.Forms.DockStyle.Fill
		Me.DetailCredAdvance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.DetailCredAdvance, CType(45, Short))
		Me.DetailCredAdvance.Location = New System.Drawing.Point(274, 213)
		Me.DetailCredAdvance.MaxLength = 0
		Me.DetailCredAdvance.Name = "DetailCredAdvance"
		Me.DetailCredAdvance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailCredAdvance.Size = New System.Drawing.Size(83, 21)
		Me.DetailCredAdvance.TabIndex = 34
		Me.DetailCredAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AstCredAdvance
		'
		Me.AstCredAdvance.AcceptsReturn = True
		Me.AstCredAdvance.BackColor = System.Drawing.SystemColors.Window
		Me.AstCredAdvance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AstCredAdvance.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AstCredAdvance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.AstCredAdvance, CType(44, Short))
		Me.AstCredAdvance.Location = New System.Drawing.Point(274, 183)
		Me.AstCredAdvance.MaxLength = 0
		Me.AstCredAdvance.Name = "AstCredAdvance"
		Me.AstCredAdvance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AstCredAdvance.Size = New System.Drawing.Size(83, 21)
		Me.AstCredAdvance.TabIndex = 33
		Me.AstCredAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'MaxDayInMonth12
		'
		Me.MaxDayInMonth12.AcceptsReturn = True
		Me.MaxDayInMonth12.BackColor = System.Drawing.SystemColors.Window
		Me.MaxDayInMonth12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MaxDayInMonth12.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MaxDayInMonth12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.MaxDayInMonth12, CType(43, Short))
		Me.MaxDayInMonth12.Location = New System.Drawing.Point(3, 243)
		Me.MaxDayInMonth12.MaxLength = 0
		Me.MaxDayInMonth12.Name = "MaxDayInMonth12"
		Me.MaxDayInMonth12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MaxDayInMonth12.Size = New System.Drawing.Size(87, 21)
		Me.MaxDayInMonth12.TabIndex = 47
		Me.MaxDayInMonth12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtFields_42
		'
		Me._txtFields_42.AcceptsReturn = True
		Me._txtFields_42.BackColor = System.Drawing.SystemColors.Window
		Me._txtFields_42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFields_42.Dock = System.Windows.Forms.DockStyle.Fill
		Me._txtFields_42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me._txtFields_42, CType(42, Short))
		Me._txtFields_42.Location = New System.Drawing.Point(3, 213)
		Me._txtFields_42.MaxLength = 0
		Me._txtFields_42.Name = "_txtFields_42"
		Me._txtFields_42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFields_42.Size = New System.Drawing.Size(87, 21)
		Me._txtFields_42.TabIndex = 46
		Me._txtFields_42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtFields_41
		'
		Me._txtFields_41.AcceptsReturn = True
		Me._txtFields_41.BackColor = System.Drawing.SystemColors.Window
		Me._txtFields_41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFields_41.Dock = System.Windows.Forms.DockStyle.Fill
		Me._txtFields_41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me._txtFields_41, CType(41, Short))
		Me._txtFields_41.Location = New System.Drawing.Point(3, 183)
		Me._txtFields_41.MaxLength = 0
		Me._txtFields_41.Name = "_txtFields_41"
		Me._txtFields_41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFields_41.Size = New System.Drawing.Size(87, 21)
		Me._txtFields_41.TabIndex = 44
		Me._txtFields_41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtFields_40
		'
		Me._txtFields_40.AcceptsReturn = True
		Me._txtFields_40.BackColor = System.Drawing.SystemColors.Window
		Me._txtFields_40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFields_40.Dock = System.Windows.Forms.DockStyle.Fill
		Me._txtFields_40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me._txtFields_40, CType(40, Short))
		Me._txtFields_40.Location = New System.Drawing.Point(3, 153)
		Me._txtFields_40.MaxLength = 0
		Me._txtFields_40.Name = "_txtFields_40"
		Me._txtFields_40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFields_40.Size = New System.Drawing.Size(87, 21)
		Me._txtFields_40.TabIndex = 43
		Me._txtFields_40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'FishReport
		'
		Me.FishReport.AcceptsReturn = True
		Me.FishReport.BackColor = System.Drawing.SystemColors.Window
		Me.FishReport.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FishReport.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FishReport.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.FishReport, CType(39, Short))
		Me.FishReport.Location = New System.Drawing.Point(3, 123)
		Me.FishReport.MaxLength = 0
		Me.FishReport.Name = "FishReport"
		Me.FishReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FishReport.Size = New System.Drawing.Size(87, 21)
		Me.FishReport.TabIndex = 42
		Me.FishReport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'motto
		'
		Me.motto.AcceptsReturn = True
		Me.motto.BackColor = System.Drawing.SystemColors.Window
		Me.motto.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.motto.Dock = System.Windows.Forms.DockStyle.Fill
		Me.motto.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.motto, CType(38, Short))
		Me.motto.Location = New System.Drawing.Point(3, 63)
		Me.motto.MaxLength = 0
		Me.motto.Name = "motto"
		Me.motto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.motto.Size = New System.Drawing.Size(87, 21)
		Me.motto.TabIndex = 41
		Me.motto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'coeOverHoliday
		'
		Me.coeOverHoliday.AcceptsReturn = True
		Me.coeOverHoliday.BackColor = System.Drawing.SystemColors.Window
		Me.coeOverHoliday.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.coeOverHoliday.Dock = System.Windows.Forms.DockStyle.Fill
		Me.coeOverHoliday.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.coeOverHoliday, CType(36, Short))
		Me.coeOverHoliday.Location = New System.Drawing.Point(3, 93)
		Me.coeOverHoliday.MaxLength = 0
		Me.coeOverHoliday.Name = "coeOverHoliday"
		Me.coeOverHoliday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.coeOverHoliday.Size = New System.Drawing.Size(87, 21)
		Me.coeOverHoliday.TabIndex = 40
		Me.coeOverHoliday.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DocDateDay
		'
		Me.DocDateDay.AcceptsReturn = True
		Me.DocDateDay.BackColor = System.Drawing.SystemColors.Window
		Me.DocDateDay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DocDateDay.Dock = System.Windows.Forms.DockStyle.Fill
		Me.DocDateDay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.DocDateDay, CType(33, Short))
		Me.DocDateDay.Location = New System.Drawing.Point(3, 33)
		Me.DocDateDay.MaxLength = 0
		Me.DocDateDay.Name = "DocDateDay"
		Me.DocDateDay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DocDateDay.Size = New System.Drawing.Size(87, 21)
		Me.DocDateDay.TabIndex = 39
		Me.DocDateDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'KarAst
		'
		Me.KarAst.AcceptsReturn = True
		Me.KarAst.BackColor = System.Drawing.SystemColors.Window
		Me.KarAst.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.KarAst.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KarAst.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.KarAst, CType(32, Short))
		Me.KarAst.Location = New System.Drawing.Point(3, 3)
		Me.KarAst.MaxLength = 0
		Me.KarAst.Name = "KarAst"
		Me.KarAst.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KarAst.Size = New System.Drawing.Size(87, 21)
		Me.KarAst.TabIndex = 38
		Me.KarAst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'IsOverLaw
		'
		Me.IsOverLaw.AcceptsReturn = True
		Me.IsOverLaw.BackColor = System.Drawing.SystemColors.Window
		Me.IsOverLaw.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IsOverLaw.Dock = System.Windows.Forms.DockStyle.Fill
		Me.IsOverLaw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.IsOverLaw, CType(31, Short))
		Me.IsOverLaw.Location = New System.Drawing.Point(3, 363)
		Me.IsOverLaw.MaxLength = 0
		Me.IsOverLaw.Name = "IsOverLaw"
		Me.IsOverLaw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IsOverLaw.Size = New System.Drawing.Size(87, 21)
		Me.IsOverLaw.TabIndex = 55
		Me.IsOverLaw.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'IsDetailAdvance
		'
		Me.IsDetailAdvance.AcceptsReturn = True
		Me.IsDetailAdvance.BackColor = System.Drawing.SystemColors.Window
		Me.IsDetailAdvance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IsDetailAdvance.Dock = System.Windows.Forms.DockStyle.Fill
		Me.IsDetailAdvance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.IsDetailAdvance, CType(28, Short))
		Me.IsDetailAdvance.Location = New System.Drawing.Point(274, 273)
		Me.IsDetailAdvance.MaxLength = 0
		Me.IsDetailAdvance.Name = "IsDetailAdvance"
		Me.IsDetailAdvance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IsDetailAdvance.Size = New System.Drawing.Size(83, 21)
		Me.IsDetailAdvance.TabIndex = 37
		Me.IsDetailAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AstAdvance
		'
		Me.AstAdvance.AcceptsReturn = True
		Me.AstAdvance.BackColor = System.Drawing.SystemColors.Window
		Me.AstAdvance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AstAdvance.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AstAdvance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.AstAdvance, CType(27, Short))
		Me.AstAdvance.Location = New System.Drawing.Point(274, 303)
		Me.AstAdvance.MaxLength = 0
		Me.AstAdvance.Name = "AstAdvance"
		Me.AstAdvance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AstAdvance.Size = New System.Drawing.Size(83, 21)
		Me.AstAdvance.TabIndex = 36
		Me.AstAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CoeFriday
		'
		Me.CoeFriday.AcceptsReturn = True
		Me.CoeFriday.BackColor = System.Drawing.SystemColors.Window
		Me.CoeFriday.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeFriday.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CoeFriday.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.CoeFriday, CType(18, Short))
		Me.CoeFriday.Location = New System.Drawing.Point(274, 63)
		Me.CoeFriday.MaxLength = 0
		Me.CoeFriday.Name = "CoeFriday"
		Me.CoeFriday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeFriday.Size = New System.Drawing.Size(83, 21)
		Me.CoeFriday.TabIndex = 31
		Me.CoeFriday.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'VacTime
		'
		Me.VacTime.AcceptsReturn = True
		Me.VacTime.BackColor = System.Drawing.SystemColors.Window
		Me.VacTime.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.VacTime.Dock = System.Windows.Forms.DockStyle.Fill
		Me.VacTime.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.VacTime, CType(17, Short))
		Me.VacTime.Location = New System.Drawing.Point(274, 33)
		Me.VacTime.MaxLength = 0
		Me.VacTime.Name = "VacTime"
		Me.VacTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.VacTime.Size = New System.Drawing.Size(83, 21)
		Me.VacTime.TabIndex = 29
		Me.VacTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TrainBoxPrcnt
		'
		Me.TrainBoxPrcnt.AcceptsReturn = True
		Me.TrainBoxPrcnt.BackColor = System.Drawing.SystemColors.Window
		Me.TrainBoxPrcnt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TrainBoxPrcnt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TrainBoxPrcnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.TrainBoxPrcnt, CType(16, Short))
		Me.TrainBoxPrcnt.Location = New System.Drawing.Point(274, 3)
		Me.TrainBoxPrcnt.MaxLength = 0
		Me.TrainBoxPrcnt.Name = "TrainBoxPrcnt"
		Me.TrainBoxPrcnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TrainBoxPrcnt.Size = New System.Drawing.Size(83, 21)
		Me.TrainBoxPrcnt.TabIndex = 27
		Me.TrainBoxPrcnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'MaxYearGift
		'
		Me.MaxYearGift.AcceptsReturn = True
		Me.MaxYearGift.BackColor = System.Drawing.SystemColors.Window
		Me.MaxYearGift.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MaxYearGift.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MaxYearGift.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.MaxYearGift, CType(13, Short))
		Me.MaxYearGift.Location = New System.Drawing.Point(541, 333)
		Me.MaxYearGift.MaxLength = 0
		Me.MaxYearGift.Name = "MaxYearGift"
		Me.MaxYearGift.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MaxYearGift.Size = New System.Drawing.Size(75, 21)
		Me.MaxYearGift.TabIndex = 25
		Me.MaxYearGift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'NTaxYearGift
		'
		Me.NTaxYearGift.AcceptsReturn = True
		Me.NTaxYearGift.BackColor = System.Drawing.SystemColors.Window
		Me.NTaxYearGift.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NTaxYearGift.Dock = System.Windows.Forms.DockStyle.Fill
		Me.NTaxYearGift.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.NTaxYearGift, CType(12, Short))
		Me.NTaxYearGift.Location = New System.Drawing.Point(274, 333)
		Me.NTaxYearGift.MaxLength = 0
		Me.NTaxYearGift.Name = "NTaxYearGift"
		Me.NTaxYearGift.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NTaxYearGift.Size = New System.Drawing.Size(83, 21)
		Me.NTaxYearGift.TabIndex = 23
		Me.NTaxYearGift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TraficAmnt
		'
		Me.TraficAmnt.AcceptsReturn = True
		Me.TraficAmnt.BackColor = System.Drawing.SystemColors.Window
		Me.TraficAmnt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TraficAmnt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TraficAmnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.TraficAmnt, CType(11, Short))
		Me.TraficAmnt.Location = New System.Drawing.Point(541, 303)
		Me.TraficAmnt.MaxLength = 0
		Me.TraficAmnt.Name = "TraficAmnt"
		Me.TraficAmnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TraficAmnt.Size = New System.Drawing.Size(75, 21)
		Me.TraficAmnt.TabIndex = 21
		Me.TraficAmnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'defLunch
		'
		Me.defLunch.AcceptsReturn = True
		Me.defLunch.BackColor = System.Drawing.SystemColors.Window
		Me.defLunch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.defLunch.Dock = System.Windows.Forms.DockStyle.Fill
		Me.defLunch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.defLunch, CType(10, Short))
		Me.defLunch.Location = New System.Drawing.Point(541, 273)
		Me.defLunch.MaxLength = 0
		Me.defLunch.Name = "defLunch"
		Me.defLunch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.defLunch.Size = New System.Drawing.Size(75, 21)
		Me.defLunch.TabIndex = 19
		Me.defLunch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Lunch
		'
		Me.Lunch.AcceptsReturn = True
		Me.Lunch.BackColor = System.Drawing.SystemColors.Window
		Me.Lunch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Lunch.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Lunch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.Lunch, CType(9, Short))
		Me.Lunch.Location = New System.Drawing.Point(541, 243)
		Me.Lunch.MaxLength = 0
		Me.Lunch.Name = "Lunch"
		Me.Lunch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lunch.Size = New System.Drawing.Size(75, 21)
		Me.Lunch.TabIndex = 17
		Me.Lunch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SinglBonAmnt
		'
		Me.SinglBonAmnt.AcceptsReturn = True
		Me.SinglBonAmnt.BackColor = System.Drawing.SystemColors.Window
		Me.SinglBonAmnt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SinglBonAmnt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SinglBonAmnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.SinglBonAmnt, CType(8, Short))
		Me.SinglBonAmnt.Location = New System.Drawing.Point(541, 213)
		Me.SinglBonAmnt.MaxLength = 0
		Me.SinglBonAmnt.Name = "SinglBonAmnt"
		Me.SinglBonAmnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SinglBonAmnt.Size = New System.Drawing.Size(75, 21)
		Me.SinglBonAmnt.TabIndex = 15
		Me.SinglBonAmnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'MarideBonAmnt
		'
		Me.MarideBonAmnt.AcceptsReturn = True
		Me.MarideBonAmnt.BackColor = System.Drawing.SystemColors.Window
		Me.MarideBonAmnt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MarideBonAmnt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MarideBonAmnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.MarideBonAmnt, CType(7, Short))
		Me.MarideBonAmnt.Location = New System.Drawing.Point(541, 183)
		Me.MarideBonAmnt.MaxLength = 0
		Me.MarideBonAmnt.Name = "MarideBonAmnt"
		Me.MarideBonAmnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MarideBonAmnt.Size = New System.Drawing.Size(75, 21)
		Me.MarideBonAmnt.TabIndex = 13
		Me.MarideBonAmnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SuportFood
		'
		Me.SuportFood.AcceptsReturn = True
		Me.SuportFood.BackColor = System.Drawing.SystemColors.Window
		Me.SuportFood.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SuportFood.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SuportFood.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.SuportFood, CType(6, Short))
		Me.SuportFood.Location = New System.Drawing.Point(541, 153)
		Me.SuportFood.MaxLength = 0
		Me.SuportFood.Name = "SuportFood"
		Me.SuportFood.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SuportFood.Size = New System.Drawing.Size(75, 21)
		Me.SuportFood.TabIndex = 11
		Me.SuportFood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SinglFood
		'
		Me.SinglFood.AcceptsReturn = True
		Me.SinglFood.BackColor = System.Drawing.SystemColors.Window
		Me.SinglFood.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SinglFood.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SinglFood.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.SinglFood, CType(5, Short))
		Me.SinglFood.Location = New System.Drawing.Point(541, 123)
		Me.SinglFood.MaxLength = 0
		Me.SinglFood.Name = "SinglFood"
		Me.SinglFood.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SinglFood.Size = New System.Drawing.Size(75, 21)
		Me.SinglFood.TabIndex = 9
		Me.SinglFood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CoeAbsence
		'
		Me.CoeAbsence.AcceptsReturn = True
		Me.CoeAbsence.BackColor = System.Drawing.SystemColors.Window
		Me.CoeAbsence.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeAbsence.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CoeAbsence.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.CoeAbsence, CType(4, Short))
		Me.CoeAbsence.Location = New System.Drawing.Point(541, 93)
		Me.CoeAbsence.MaxLength = 0
		Me.CoeAbsence.Name = "CoeAbsence"
		Me.CoeAbsence.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeAbsence.Size = New System.Drawing.Size(75, 21)
		Me.CoeAbsence.TabIndex = 7
		Me.CoeAbsence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CoeNight
		'
		Me.CoeNight.AcceptsReturn = True
		Me.CoeNight.BackColor = System.Drawing.SystemColors.Window
		Me.CoeNight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeNight.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CoeNight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.CoeNight, CType(3, Short))
		Me.CoeNight.Location = New System.Drawing.Point(541, 63)
		Me.CoeNight.MaxLength = 0
		Me.CoeNight.Name = "CoeNight"
		Me.CoeNight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeNight.Size = New System.Drawing.Size(75, 21)
		Me.CoeNight.TabIndex = 5
		Me.CoeNight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CoeOver
		'
		Me.CoeOver.AcceptsReturn = True
		Me.CoeOver.BackColor = System.Drawing.SystemColors.Window
		Me.CoeOver.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CoeOver.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CoeOver.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.CoeOver, CType(1, Short))
		Me.CoeOver.Location = New System.Drawing.Point(541, 33)
		Me.CoeOver.MaxLength = 0
		Me.CoeOver.Name = "CoeOver"
		Me.CoeOver.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoeOver.Size = New System.Drawing.Size(75, 21)
		Me.CoeOver.TabIndex = 3
		Me.CoeOver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CYear
		'
		Me.CYear.AcceptsReturn = True
		Me.CYear.BackColor = System.Drawing.SystemColors.Window
		Me.CYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CYear.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFields.SetIndex(Me.CYear, CType(0, Short))
		Me.CYear.Location = New System.Drawing.Point(541, 3)
		Me.CYear.MaxLength = 0
		Me.CYear.Name = "CYear"
		Me.CYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CYear.Size = New System.Drawing.Size(75, 21)
		Me.CYear.TabIndex = 1
		Me.CYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_lblLabels_19
		'
		Me._lblLabels_19.AutoSize = True
		Me._lblLabels_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_19.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_19, CType(19, Short))
		Me._lblLabels_19.Location = New System.Drawing.Point(363, 360)
		Me._lblLabels_19.Name = "_lblLabels_19"
		Me._lblLabels_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_19.Size = New System.Drawing.Size(172, 33)
		Me._lblLabels_19.TabIndex = 80
		Me._lblLabels_19.Text = ":نوع پرداخت عيدي"
		Me._lblLabels_19.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_15
		'
		Me._lblLabels_15.AutoSize = True
		Me._lblLabels_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_15.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_15, CType(15, Short))
		Me._lblLabels_15.Location = New System.Drawing.Point(622, 360)
		Me._lblLabels_15.Name = "_lblLabels_15"
		Me._lblLabels_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_15.Size = New System.Drawing.Size(168, 33)
		Me._lblLabels_15.TabIndex = 79
		Me._lblLabels_15.Text = ":نوع زمان نوبت كاري"
		Me._lblLabels_15.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_27
		'
		Me._lblLabels_27.AutoSize = True
		Me._lblLabels_27.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_27.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_27, CType(27, Short))
		Me._lblLabels_27.Location = New System.Drawing.Point(363, 300)
		Me._lblLabels_27.Name = "_lblLabels_27"
		Me._lblLabels_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_27.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_27.TabIndex = 72
		Me._lblLabels_27.Text = "معين بدهكار مساعده"
		Me._lblLabels_27.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_28
		'
		Me._lblLabels_28.AutoSize = True
		Me._lblLabels_28.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_28.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_28, CType(28, Short))
		Me._lblLabels_28.Location = New System.Drawing.Point(363, 270)
		Me._lblLabels_28.Name = "_lblLabels_28"
		Me._lblLabels_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_28.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_28.TabIndex = 71
		Me._lblLabels_28.Text = "مساعده به تفصيل پرسنل"
		Me._lblLabels_28.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_31
		'
		Me._lblLabels_31.AutoSize = True
		Me._lblLabels_31.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_31.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_31, CType(31, Short))
		Me._lblLabels_31.Location = New System.Drawing.Point(96, 360)
		Me._lblLabels_31.Name = "_lblLabels_31"
		Me._lblLabels_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_31.Size = New System.Drawing.Size(172, 33)
		Me._lblLabels_31.TabIndex = 70
		Me._lblLabels_31.Text = "آيا اضافه كاري در ليست قانوني مي آيد؟"
		Me._lblLabels_31.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_32
		'
		Me._lblLabels_32.AutoSize = True
		Me._lblLabels_32.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_32.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_32.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_32, CType(32, Short))
		Me._lblLabels_32.Location = New System.Drawing.Point(96, 0)
		Me._lblLabels_32.Name = "_lblLabels_32"
		Me._lblLabels_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_32.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_32.TabIndex = 69
		Me._lblLabels_32.Text = "(معين كاركنان(رابط حقوق و مالي"
		Me._lblLabels_32.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_33
		'
		Me._lblLabels_33.AutoSize = True
		Me._lblLabels_33.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_33.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_33.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_33, CType(33, Short))
		Me._lblLabels_33.Location = New System.Drawing.Point(96, 30)
		Me._lblLabels_33.Name = "_lblLabels_33"
		Me._lblLabels_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_33.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_33.TabIndex = 68
		Me._lblLabels_33.Text = "روز تاريخ صدور سند"
		Me._lblLabels_33.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_36
		'
		Me._lblLabels_36.AutoSize = True
		Me._lblLabels_36.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_36.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_36.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_36, CType(36, Short))
		Me._lblLabels_36.Location = New System.Drawing.Point(96, 60)
		Me._lblLabels_36.Name = "_lblLabels_36"
		Me._lblLabels_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_36.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_36.TabIndex = 67
		Me._lblLabels_36.Text = "ضريب اضافه كار تعطيل"
		Me._lblLabels_36.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_38
		'
		Me._lblLabels_38.AutoSize = True
		Me._lblLabels_38.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_38.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_38.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_38, CType(38, Short))
		Me._lblLabels_38.Location = New System.Drawing.Point(96, 90)
		Me._lblLabels_38.Name = "_lblLabels_38"
		Me._lblLabels_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_38.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_38.TabIndex = 66
		Me._lblLabels_38.Text = "شعار هفته"
		Me._lblLabels_38.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_39
		'
		Me._lblLabels_39.AutoSize = True
		Me._lblLabels_39.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_39.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_39.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_39, CType(39, Short))
		Me._lblLabels_39.Location = New System.Drawing.Point(96, 120)
		Me._lblLabels_39.Name = "_lblLabels_39"
		Me._lblLabels_39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_39.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_39.TabIndex = 65
		Me._lblLabels_39.Text = "نام فايل فيش حقوق"
		Me._lblLabels_39.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_40
		'
		Me._lblLabels_40.AutoSize = True
		Me._lblLabels_40.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_40.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_40.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_40, CType(40, Short))
		Me._lblLabels_40.Location = New System.Drawing.Point(96, 150)
		Me._lblLabels_40.Name = "_lblLabels_40"
		Me._lblLabels_40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_40.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_40.TabIndex = 64
		Me._lblLabels_40.Text = "كد اياب وذهاب در غير مستمر"
		Me._lblLabels_40.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_41
		'
		Me._lblLabels_41.AutoSize = True
		Me._lblLabels_41.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_41.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_41.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_41, CType(41, Short))
		Me._lblLabels_41.Location = New System.Drawing.Point(96, 180)
		Me._lblLabels_41.Name = "_lblLabels_41"
		Me._lblLabels_41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_41.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_41.TabIndex = 63
		Me._lblLabels_41.Text = "كد ناهاري در غير مستمر"
		Me._lblLabels_41.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_42
		'
		Me._lblLabels_42.AutoSize = True
		Me._lblLabels_42.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_42.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_42.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_42, CType(42, Short))
		Me._lblLabels_42.Location = New System.Drawing.Point(96, 210)
		Me._lblLabels_42.Name = "_lblLabels_42"
		Me._lblLabels_42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_42.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_42.TabIndex = 62
		Me._lblLabels_42.Text = "كد كسر غذا در غيرمستمر"
		Me._lblLabels_42.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_43
		'
		Me._lblLabels_43.AutoSize = True
		Me._lblLabels_43.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_43.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_43.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_43, CType(43, Short))
		Me._lblLabels_43.Location = New System.Drawing.Point(96, 240)
		Me._lblLabels_43.Name = "_lblLabels_43"
		Me._lblLabels_43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_43.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_43.TabIndex = 61
		Me._lblLabels_43.Text = "حداكثرروز حقوق ماه  اسفند"
		Me._lblLabels_43.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_44
		'
		Me._lblLabels_44.AutoSize = True
		Me._lblLabels_44.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_44.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_44.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_44, CType(44, Short))
		Me._lblLabels_44.Location = New System.Drawing.Point(363, 180)
		Me._lblLabels_44.Name = "_lblLabels_44"
		Me._lblLabels_44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_44.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_44.TabIndex = 60
		Me._lblLabels_44.Text = "معين بستانكار مساعده"
		Me._lblLabels_44.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_45
		'
		Me._lblLabels_45.AutoSize = True
		Me._lblLabels_45.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_45.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_45.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_45, CType(45, Short))
		Me._lblLabels_45.Location = New System.Drawing.Point(363, 210)
		Me._lblLabels_45.Name = "_lblLabels_45"
		Me._lblLabels_45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_45.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_45.TabIndex = 58
		Me._lblLabels_45.Text = "تفصيل بستانكار مساعده"
		Me._lblLabels_45.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_46
		'
		Me._lblLabels_46.AutoSize = True
		Me._lblLabels_46.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_46.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_46.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_46, CType(46, Short))
		Me._lblLabels_46.Location = New System.Drawing.Point(363, 240)
		Me._lblLabels_46.Name = "_lblLabels_46"
		Me._lblLabels_46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_46.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_46.TabIndex = 56
		Me._lblLabels_46.Text = "درصد پيش فرض مساعده"
		Me._lblLabels_46.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_49
		'
		Me._lblLabels_49.AutoSize = True
		Me._lblLabels_49.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_49.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_49.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_49.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_49, CType(49, Short))
		Me._lblLabels_49.Location = New System.Drawing.Point(96, 330)
		Me._lblLabels_49.Name = "_lblLabels_49"
		Me._lblLabels_49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_49.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_49.TabIndex = 51
		Me._lblLabels_49.Text = "ضريب افزايش مانده مرخصي"
		Me._lblLabels_49.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_50
		'
		Me._lblLabels_50.AutoSize = True
		Me._lblLabels_50.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_50.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_50.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_50, CType(50, Short))
		Me._lblLabels_50.Location = New System.Drawing.Point(363, 150)
		Me._lblLabels_50.Name = "_lblLabels_50"
		Me._lblLabels_50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_50.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_50.TabIndex = 49
		Me._lblLabels_50.Text = ": حداقل كاركرد براي محاسبه بن"
		Me._lblLabels_50.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_18
		'
		Me._lblLabels_18.AutoSize = True
		Me._lblLabels_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_18.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_18, CType(18, Short))
		Me._lblLabels_18.Location = New System.Drawing.Point(363, 60)
		Me._lblLabels_18.Name = "_lblLabels_18"
		Me._lblLabels_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_18.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_18.TabIndex = 30
		Me._lblLabels_18.Text = ": ضريب تعطيل كاري"
		Me._lblLabels_18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_17
		'
		Me._lblLabels_17.AutoSize = True
		Me._lblLabels_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_17.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_17, CType(17, Short))
		Me._lblLabels_17.Location = New System.Drawing.Point(363, 30)
		Me._lblLabels_17.Name = "_lblLabels_17"
		Me._lblLabels_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_17.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_17.TabIndex = 28
		Me._lblLabels_17.Text = ": مرخصي قالب انتقال"
		Me._lblLabels_17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_16
		'
		Me._lblLabels_16.AutoSize = True
		Me._lblLabels_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_16.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_16, CType(16, Short))
		Me._lblLabels_16.Location = New System.Drawing.Point(363, 0)
		Me._lblLabels_16.Name = "_lblLabels_16"
		Me._lblLabels_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_16.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_16.TabIndex = 26
		Me._lblLabels_16.Text = ": درصد صندوق كارآموزي"
		Me._lblLabels_16.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_13
		'
		Me._lblLabels_13.AutoSize = True
		Me._lblLabels_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_13.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_13, CType(13, Short))
		Me._lblLabels_13.Location = New System.Drawing.Point(622, 330)
		Me._lblLabels_13.Name = "_lblLabels_13"
		Me._lblLabels_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_13.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_13.TabIndex = 24
		Me._lblLabels_13.Text = ": سقف عيدي"
		Me._lblLabels_13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_12
		'
		Me._lblLabels_12.AutoSize = True
		Me._lblLabels_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_12.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_12, CType(12, Short))
		Me._lblLabels_12.Location = New System.Drawing.Point(363, 330)
		Me._lblLabels_12.Name = "_lblLabels_12"
		Me._lblLabels_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_12.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_12.TabIndex = 22
		Me._lblLabels_12.Text = ": عيدي معاف از ماليات"
		Me._lblLabels_12.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_11
		'
		Me._lblLabels_11.AutoSize = True
		Me._lblLabels_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_11.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_11, CType(11, Short))
		Me._lblLabels_11.Location = New System.Drawing.Point(622, 300)
		Me._lblLabels_11.Name = "_lblLabels_11"
		Me._lblLabels_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_11.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_11.TabIndex = 20
		Me._lblLabels_11.Text = ": مبلغ اياب و ذهاب"
		Me._lblLabels_11.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_10
		'
		Me._lblLabels_10.AutoSize = True
		Me._lblLabels_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_10.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_10, CType(10, Short))
		Me._lblLabels_10.Location = New System.Drawing.Point(622, 270)
		Me._lblLabels_10.Name = "_lblLabels_10"
		Me._lblLabels_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_10.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_10.TabIndex = 18
		Me._lblLabels_10.Text = ": مبلغ كسر ناهار"
		Me._lblLabels_10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_9
		'
		Me._lblLabels_9.AutoSize = True
		Me._lblLabels_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_9.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_9, CType(9, Short))
		Me._lblLabels_9.Location = New System.Drawing.Point(622, 240)
		Me._lblLabels_9.Name = "_lblLabels_9"
		Me._lblLabels_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_9.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_9.TabIndex = 16
		Me._lblLabels_9.Text = ": مبلغ ناهاري"
		Me._lblLabels_9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_8
		'
		Me._lblLabels_8.AutoSize = True
		Me._lblLabels_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_8.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_8, CType(8, Short))
		Me._lblLabels_8.Location = New System.Drawing.Point(622, 210)
		Me._lblLabels_8.Name = "_lblLabels_8"
		Me._lblLabels_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_8.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_8.TabIndex = 14
		Me._lblLabels_8.Text = "مبلغ بن مجرد"
		Me._lblLabels_8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_7
		'
		Me._lblLabels_7.AutoSize = True
		Me._lblLabels_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_7.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_7, CType(7, Short))
		Me._lblLabels_7.Location = New System.Drawing.Point(622, 180)
		Me._lblLabels_7.Name = "_lblLabels_7"
		Me._lblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_7.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_7.TabIndex = 12
		Me._lblLabels_7.Text = ": مبلغ بن متاهل"
		Me._lblLabels_7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_6
		'
		Me._lblLabels_6.AutoSize = True
		Me._lblLabels_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_6.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_6, CType(6, Short))
		Me._lblLabels_6.Location = New System.Drawing.Point(622, 150)
		Me._lblLabels_6.Name = "_lblLabels_6"
		Me._lblLabels_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_6.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_6.TabIndex = 10
		Me._lblLabels_6.Text = ": حق خواربار متاهل"
		Me._lblLabels_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_5
		'
		Me._lblLabels_5.AutoSize = True
		Me._lblLabels_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_5.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_5, CType(5, Short))
		Me._lblLabels_5.Location = New System.Drawing.Point(622, 120)
		Me._lblLabels_5.Name = "_lblLabels_5"
		Me._lblLabels_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_5.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_5.TabIndex = 8
		Me._lblLabels_5.Text = "حق خواربار مجرد"
		Me._lblLabels_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_4
		'
		Me._lblLabels_4.AutoSize = True
		Me._lblLabels_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_4.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_4, CType(4, Short))
		Me._lblLabels_4.Location = New System.Drawing.Point(622, 90)
		Me._lblLabels_4.Name = "_lblLabels_4"
		Me._lblLabels_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_4.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_4.TabIndex = 6
		Me._lblLabels_4.Text = ": ضريب غيبت"
		Me._lblLabels_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_3
		'
		Me._lblLabels_3.AutoSize = True
		Me._lblLabels_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_3.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_3, CType(3, Short))
		Me._lblLabels_3.Location = New System.Drawing.Point(622, 60)
		Me._lblLabels_3.Name = "_lblLabels_3"
		Me._lblLabels_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_3.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_3.TabIndex = 4
		Me._lblLabels_3.Text = ": ضريب شبكاري"
		Me._lblLabels_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_1
		'
		Me._lblLabels_1.AutoSize = True
		Me._lblLabels_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_1.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_1, CType(1, Short))
		Me._lblLabels_1.Location = New System.Drawing.Point(622, 30)
		Me._lblLabels_1.Name = "_lblLabels_1"
		Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_1.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_1.TabIndex = 2
		Me._lblLabels_1.Text = "ضريب اضافه‌كاري"
		Me._lblLabels_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabels_0
		'
		Me._lblLabels_0.AutoSize = True
		Me._lblLabels_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_0.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabels.SetIndex(Me._lblLabels_0, CType(0, Short))
		Me._lblLabels_0.Location = New System.Drawing.Point(622, 0)
		Me._lblLabels_0.Name = "_lblLabels_0"
		Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_0.Size = New System.Drawing.Size(168, 30)
		Me._lblLabels_0.TabIndex = 0
		Me._lblLabels_0.Text = "سال جاري"
		Me._lblLabels_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'docautoflag
		'
		Me.docautoflag.BackColor = System.Drawing.SystemColors.Control
		Me.docautoflag.Cursor = System.Windows.Forms.Cursors.Default
		Me.docautoflag.Dock = System.Windows.Forms.DockStyle.Fill
		Me.docautoflag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.docautoflag.Location = New System.Drawing.Point(274, 93)
		Me.docautoflag.Name = "docautoflag"
		Me.docautoflag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.docautoflag.Size = New System.Drawing.Size(83, 24)
		Me.docautoflag.TabIndex = 81
		Me.docautoflag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.docautoflag.UseVisualStyleBackColor = False
		'
		'_lblLabels_14
		'
		Me._lblLabels_14.AutoSize = True
		Me._lblLabels_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabels_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_14.Dock = System.Windows.Forms.DockStyle.Fill
		Me._lblLabels_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabels_14.Location = New System.Drawing.Point(363, 120)
		Me._lblLabels_14.Name = "_lblLabels_14"
		Me._lblLabels_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_14.Size = New System.Drawing.Size(172, 30)
		Me._lblLabels_14.TabIndex = 76
		Me._lblLabels_14.Text = ": تعدادروزمبناي محاسبه بازخريد"
		Me._lblLabels_14.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.ColumnCount = 6
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0592!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.29601!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.54826!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.27413!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.54826!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.27413!))
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_0, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.GiftPayType, 3, 12)
		Me.TableLayoutPanel1.Controls.Add(Me.IsOverLaw, 5, 12)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_1, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_31, 4, 12)
		Me.TableLayoutPanel1.Controls.Add(Me.dayofbuywork, 3, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.CoeIncVac, 5, 11)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_19, 2, 12)
		Me.TableLayoutPanel1.Controls.Add(Me.MinDayBonAmnt, 3, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.ShiftType, 1, 12)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_49, 4, 11)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_3, 0, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.MaxDayInMonth12, 5, 8)
		Me.TableLayoutPanel1.Controls.Add(Me.AdvancePercent, 3, 8)
		Me.TableLayoutPanel1.Controls.Add(Me._txtFields_42, 5, 7)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_4, 0, 3)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_5, 0, 4)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_43, 4, 8)
		Me.TableLayoutPanel1.Controls.Add(Me.NTaxYearGift, 3, 11)
		Me.TableLayoutPanel1.Controls.Add(Me.AstAdvance, 3, 10)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_42, 4, 7)
		Me.TableLayoutPanel1.Controls.Add(Me.IsDetailAdvance, 3, 9)
		Me.TableLayoutPanel1.Controls.Add(Me.AstCredAdvance, 3, 6)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_6, 0, 5)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_27, 2, 10)
		Me.TableLayoutPanel1.Controls.Add(Me._txtFields_41, 5, 6)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_12, 2, 11)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_7, 0, 6)
		Me.TableLayoutPanel1.Controls.Add(Me._txtFields_40, 5, 5)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_28, 2, 9)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_8, 0, 7)
		Me.TableLayoutPanel1.Controls.Add(Me.FishReport, 5, 4)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_9, 0, 8)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_10, 0, 9)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_11, 0, 10)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_13, 0, 11)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_46, 2, 8)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_15, 0, 12)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_45, 2, 7)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_41, 4, 6)
		Me.TableLayoutPanel1.Controls.Add(Me.CYear, 1, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.CoeOver, 1, 1)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_40, 4, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.CoeNight, 1, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.CoeAbsence, 1, 3)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_39, 4, 4)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_38, 4, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.SinglFood, 1, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.DocDateDay, 5, 1)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_36, 4, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.SuportFood, 1, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.KarAst, 5, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.MarideBonAmnt, 1, 6)
		Me.TableLayoutPanel1.Controls.Add(Me.SinglBonAmnt, 1, 7)
		Me.TableLayoutPanel1.Controls.Add(Me.Lunch, 1, 8)
		Me.TableLayoutPanel1.Controls.Add(Me.defLunch, 1, 9)
		Me.TableLayoutPanel1.Controls.Add(Me.TraficAmnt, 1, 10)
		Me.TableLayoutPanel1.Controls.Add(Me.VacTime, 3, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.MaxYearGift, 1, 11)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_44, 2, 6)
		Me.TableLayoutPanel1.Controls.Add(Me.TrainBoxPrcnt, 3, 0)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_16, 2, 0)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_33, 4, 1)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_17, 2, 1)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_32, 4, 0)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_18, 2, 2)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_50, 2, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.CoeFriday, 3, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.docautoflag, 3, 3)
		Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_14, 2, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.motto, 5, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.coeOverHoliday, 5, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.DetailCredAdvance, 3, 7)
		Me.TableLayoutPanel1.Controls.Add(Me.IsAdvanceAfterLoan, 5, 9)
		Me.TableLayoutPanel1.Controls.Add(Me.Label1, 4, 9)
		Me.TableLayoutPanel1.Controls.Add(Me.IsAdvandeMakeDoc, 5, 10)
		Me.TableLayoutPanel1.Controls.Add(Me.Label2, 4, 10)
		Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 3)
		Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 13
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(793, 393)
		Me.TableLayoutPanel1.TabIndex = 82
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(107, 270)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(161, 13)
		Me.Label1.TabIndex = 82
		Me.Label1.Text = "آيا مساعده بعد از كسر وام است؟"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(161, 300)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(107, 13)
		Me.Label2.TabIndex = 83
		Me.Label2.Text = "آيا مساعده سند دارد؟"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(411, 90)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(124, 13)
		Me.Label3.TabIndex = 84
		Me.Label3.Text = ": فلگ خودكاردرسندحقوق"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmP_Constant1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(793, 435)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.picButtons)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(73, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmP_Constant1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "اطلاعات ثابت"
		Me.picButtons.ResumeLayout(False)
		CType(Me.chkFields, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtFields, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Public WithEvents docautoflag As System.Windows.Forms.CheckBox
	Public WithEvents _lblLabels_14 As System.Windows.Forms.Label
	Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
