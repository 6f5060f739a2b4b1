<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateStandardFee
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
	Public WithEvents Check3 As System.Windows.Forms.CheckBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdRestoreChange As System.Windows.Forms.Button
	Public WithEvents cmdCommitChange As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents InvCode As System.Windows.Forms.TextBox
	Public WithEvents _opnForm_0 As System.Windows.Forms.RadioButton
	Public WithEvents _opnForm_1 As System.Windows.Forms.RadioButton
	Public WithEvents mseDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents SkinlblDocDate As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.Panel
	Public WithEvents _opnFlex_1 As System.Windows.Forms.RadioButton
	Public WithEvents _opnFlex_0 As System.Windows.Forms.RadioButton
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents cmdRet As System.Windows.Forms.Button
	Public WithEvents SkinlblInvCode As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdDocGenerate As System.Windows.Forms.Button
	Public WithEvents SkinlblNewDocAlert As System.Windows.Forms.Label
	Public WithEvents skinLabel4 As System.Windows.Forms.Label
	Public WithEvents fraNewDoc As System.Windows.Forms.GroupBox
	Public WithEvents SkinLabel6 As System.Windows.Forms.Label
	Public WithEvents SkinLabel8 As System.Windows.Forms.Label
	Public WithEvents fraNoDoc As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateStandardFee))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdRestoreChange = New System.Windows.Forms.Button
		Me.cmdCommitChange = New System.Windows.Forms.Button
		Me.Check3 = New System.Windows.Forms.CheckBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.txtGoodName = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.dcmGoodCat = New System.Windows.Forms.ComboBox
		Me.InvCode = New System.Windows.Forms.TextBox
		Me.Frame5 = New System.Windows.Forms.Panel
		Me._opnForm_0 = New System.Windows.Forms.RadioButton
		Me._opnForm_1 = New System.Windows.Forms.RadioButton
		Me.mseDocDate = New System.Windows.Forms.MaskedTextBox
		Me.SkinlblDocDate = New System.Windows.Forms.Label
		Me._opnFlex_1 = New System.Windows.Forms.RadioButton
		Me._opnFlex_0 = New System.Windows.Forms.RadioButton
		Me.txtFinancYear = New System.Windows.Forms.TextBox
		Me.cmdRet = New System.Windows.Forms.Button
		Me.SkinlblInvCode = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.fraNewDoc = New System.Windows.Forms.GroupBox
		Me.cmdDocGenerate = New System.Windows.Forms.Button
		Me.SkinlblNewDocAlert = New System.Windows.Forms.Label
		Me.skinLabel4 = New System.Windows.Forms.Label
		Me.fraNoDoc = New System.Windows.Forms.GroupBox
		Me.SkinLabel6 = New System.Windows.Forms.Label
		Me.SkinLabel8 = New System.Windows.Forms.Label
		Me.opnFlex = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.opnForm = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Frame4.SuspendLayout()
		CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.fraNewDoc.SuspendLayout()
		Me.fraNoDoc.SuspendLayout()
		CType(Me.opnFlex, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.opnForm, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.Location = New System.Drawing.Point(3, 19)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdExit.Size = New System.Drawing.Size(67, 35)
		Me.cmdExit.TabIndex = 13
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'cmdRestoreChange
		'
		Me.cmdRestoreChange.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRestoreChange.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRestoreChange.Enabled = False
		Me.cmdRestoreChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdRestoreChange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRestoreChange.Image = CType(resources.GetObject("cmdRestoreChange.Image"), System.Drawing.Image)
		Me.cmdRestoreChange.Location = New System.Drawing.Point(83, 19)
		Me.cmdRestoreChange.Name = "cmdRestoreChange"
		Me.cmdRestoreChange.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdRestoreChange.Size = New System.Drawing.Size(132, 35)
		Me.cmdRestoreChange.TabIndex = 14
		Me.cmdRestoreChange.Text = "برگشت"
		Me.cmdRestoreChange.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.ToolTip1.SetToolTip(Me.cmdRestoreChange, "برگشت تغيير نرخ")
		Me.cmdRestoreChange.UseVisualStyleBackColor = False
		'
		'cmdCommitChange
		'
		Me.cmdCommitChange.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCommitChange.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCommitChange.Enabled = False
		Me.cmdCommitChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdCommitChange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCommitChange.Image = CType(resources.GetObject("cmdCommitChange.Image"), System.Drawing.Image)
		Me.cmdCommitChange.Location = New System.Drawing.Point(219, 19)
		Me.cmdCommitChange.Name = "cmdCommitChange"
		Me.cmdCommitChange.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdCommitChange.Size = New System.Drawing.Size(132, 35)
		Me.cmdCommitChange.TabIndex = 12
		Me.cmdCommitChange.Text = "اعمال"
		Me.cmdCommitChange.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.ToolTip1.SetToolTip(Me.cmdCommitChange, "اعمال تغيير نرخ")
		Me.cmdCommitChange.UseVisualStyleBackColor = False
		'
		'Check3
		'
		Me.Check3.BackColor = System.Drawing.SystemColors.Control
		Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Check3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Check3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Check3.Location = New System.Drawing.Point(512, 360)
		Me.Check3.Name = "Check3"
		Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Check3.Size = New System.Drawing.Size(113, 17)
		Me.Check3.TabIndex = 10
		Me.Check3.Text = "انتخاب همه"
		Me.Check3.UseVisualStyleBackColor = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.fglist)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(4, 103)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame4.Size = New System.Drawing.Size(629, 249)
		Me.Frame4.TabIndex = 21
		Me.Frame4.TabStop = False
		'
		'fglist
		'
		Me.fglist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.fglist.Cols = 11
		Me.fglist.ColumnInfo = resources.GetString("fglist.ColumnInfo")
		Me.fglist.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fglist.ExtendLastCol = True
		Me.fglist.FixedCols = 0
		Me.fglist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fglist.Location = New System.Drawing.Point(3, 16)
		Me.fglist.Name = "fglist"
		Me.fglist.NodeClosedPicture = CType(resources.GetObject("fglist.NodeClosedPicture"), System.Drawing.Image)
		Me.fglist.NodeOpenPicture = CType(resources.GetObject("fglist.NodeOpenPicture"), System.Drawing.Image)
		Me.fglist.OutlineCol = -1
		Me.fglist.Rows = 2
		Me.fglist.Size = New System.Drawing.Size(623, 230)
		Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
		Me.fglist.TabIndex = 10
		Me.fglist.Tree.Indent = 16
		Me.fglist.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
		Me.fglist.Tree.NodeImageCollapsed = CType(resources.GetObject("fglist.Tree.NodeImageCollapsed"), System.Drawing.Image)
		Me.fglist.Tree.NodeImageExpanded = CType(resources.GetObject("fglist.Tree.NodeImageExpanded"), System.Drawing.Image)
		Me.fglist.TreeColor = System.Drawing.Color.DarkGray
		Me.fglist.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.txtGoodName)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(368, 376)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame3.Size = New System.Drawing.Size(265, 41)
		Me.Frame3.TabIndex = 20
		Me.Frame3.TabStop = False
		'
		'txtGoodName
		'
		Me.txtGoodName.AcceptsReturn = True
		Me.txtGoodName.BackColor = System.Drawing.SystemColors.Window
		Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtGoodName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.txtGoodName.Location = New System.Drawing.Point(8, 13)
		Me.txtGoodName.MaxLength = 0
		Me.txtGoodName.Name = "txtGoodName"
		Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtGoodName.Size = New System.Drawing.Size(209, 21)
		Me.txtGoodName.TabIndex = 11
		Me.txtGoodName.TabStop = False
		Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(223, 14)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label5.Size = New System.Drawing.Size(38, 17)
		Me.Label5.TabIndex = 27
		Me.Label5.Text = "نام كالا"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cmdExit)
		Me.Frame2.Controls.Add(Me.cmdRestoreChange)
		Me.Frame2.Controls.Add(Me.cmdCommitChange)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(4, 352)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(357, 65)
		Me.Frame2.TabIndex = 16
		Me.Frame2.TabStop = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.dcmGoodCat)
		Me.Frame1.Controls.Add(Me.InvCode)
		Me.Frame1.Controls.Add(Me.Frame5)
		Me.Frame1.Controls.Add(Me._opnFlex_1)
		Me.Frame1.Controls.Add(Me._opnFlex_0)
		Me.Frame1.Controls.Add(Me.txtFinancYear)
		Me.Frame1.Controls.Add(Me.cmdRet)
		Me.Frame1.Controls.Add(Me.SkinlblInvCode)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(633, 104)
		Me.Frame1.TabIndex = 15
		Me.Frame1.TabStop = False
		'
		'dcmGoodCat
		'
		Me.dcmGoodCat.DisplayMember = "catName"
		Me.dcmGoodCat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.dcmGoodCat.FormattingEnabled = True
		Me.dcmGoodCat.Location = New System.Drawing.Point(376, 45)
		Me.dcmGoodCat.Name = "dcmGoodCat"
		Me.dcmGoodCat.Size = New System.Drawing.Size(177, 21)
		Me.dcmGoodCat.TabIndex = 26
		Me.dcmGoodCat.ValueMember = "catCode"
		'
		'InvCode
		'
		Me.InvCode.AcceptsReturn = True
		Me.InvCode.BackColor = System.Drawing.SystemColors.Window
		Me.InvCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.InvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.InvCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.InvCode.Location = New System.Drawing.Point(512, 72)
		Me.InvCode.MaxLength = 4
		Me.InvCode.Name = "InvCode"
		Me.InvCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.InvCode.Size = New System.Drawing.Size(41, 21)
		Me.InvCode.TabIndex = 2
		Me.InvCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.InvCode.Visible = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me._opnForm_0)
		Me.Frame5.Controls.Add(Me._opnForm_1)
		Me.Frame5.Controls.Add(Me.mseDocDate)
		Me.Frame5.Controls.Add(Me.SkinlblDocDate)
		Me.Frame5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame5.Location = New System.Drawing.Point(3, 8)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame5.Size = New System.Drawing.Size(358, 52)
		Me.Frame5.TabIndex = 22
		'
		'_opnForm_0
		'
		Me._opnForm_0.BackColor = System.Drawing.SystemColors.Control
		Me._opnForm_0.Checked = True
		Me._opnForm_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._opnForm_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._opnForm_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opnForm.SetIndex(Me._opnForm_0, CType(0, Short))
		Me._opnForm_0.Location = New System.Drawing.Point(138, 3)
		Me._opnForm_0.Name = "_opnForm_0"
		Me._opnForm_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._opnForm_0.Size = New System.Drawing.Size(215, 25)
		Me._opnForm_0.TabIndex = 3
		Me._opnForm_0.TabStop = True
		Me._opnForm_0.Text = "سند زني با تنظيمات رسيد/تحويل"
		Me._opnForm_0.UseVisualStyleBackColor = False
		Me._opnForm_0.Visible = False
		'
		'_opnForm_1
		'
		Me._opnForm_1.BackColor = System.Drawing.SystemColors.Control
		Me._opnForm_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._opnForm_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._opnForm_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opnForm.SetIndex(Me._opnForm_1, CType(1, Short))
		Me._opnForm_1.Location = New System.Drawing.Point(148, 24)
		Me._opnForm_1.Name = "_opnForm_1"
		Me._opnForm_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._opnForm_1.Size = New System.Drawing.Size(205, 25)
		Me._opnForm_1.TabIndex = 4
		Me._opnForm_1.TabStop = True
		Me._opnForm_1.Text = "سند زني با تنظيمات جاري"
		Me._opnForm_1.UseVisualStyleBackColor = False
		Me._opnForm_1.Visible = False
		'
		'mseDocDate
		'
		Me.mseDocDate.AllowPromptAsInput = False
		Me.mseDocDate.BackColor = System.Drawing.SystemColors.Window
		Me.mseDocDate.Enabled = False
		Me.mseDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.mseDocDate.Location = New System.Drawing.Point(8, 24)
		Me.mseDocDate.Mask = "####/##/##"
		Me.mseDocDate.Name = "mseDocDate"
		Me.mseDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mseDocDate.Size = New System.Drawing.Size(73, 21)
		Me.mseDocDate.TabIndex = 5
		Me.mseDocDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.mseDocDate.Visible = False
		'
		'SkinlblDocDate
		'
		Me.SkinlblDocDate.BackColor = System.Drawing.SystemColors.Control
		Me.SkinlblDocDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.SkinlblDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SkinlblDocDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SkinlblDocDate.Location = New System.Drawing.Point(87, 24)
		Me.SkinlblDocDate.Name = "SkinlblDocDate"
		Me.SkinlblDocDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SkinlblDocDate.Size = New System.Drawing.Size(69, 21)
		Me.SkinlblDocDate.TabIndex = 26
		Me.SkinlblDocDate.Text = "تاريخ سند"
		Me.SkinlblDocDate.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.SkinlblDocDate.Visible = False
		'
		'_opnFlex_1
		'
		Me._opnFlex_1.BackColor = System.Drawing.SystemColors.Control
		Me._opnFlex_1.Checked = True
		Me._opnFlex_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._opnFlex_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._opnFlex_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opnFlex.SetIndex(Me._opnFlex_1, CType(1, Short))
		Me._opnFlex_1.Location = New System.Drawing.Point(247, 63)
		Me._opnFlex_1.Name = "_opnFlex_1"
		Me._opnFlex_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._opnFlex_1.Size = New System.Drawing.Size(109, 25)
		Me._opnFlex_1.TabIndex = 6
		Me._opnFlex_1.TabStop = True
		Me._opnFlex_1.Text = "اعمال تغيير نرخ"
		Me._opnFlex_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._opnFlex_1.UseVisualStyleBackColor = False
		Me._opnFlex_1.Visible = False
		'
		'_opnFlex_0
		'
		Me._opnFlex_0.BackColor = System.Drawing.SystemColors.Control
		Me._opnFlex_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._opnFlex_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._opnFlex_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opnFlex.SetIndex(Me._opnFlex_0, CType(0, Short))
		Me._opnFlex_0.Location = New System.Drawing.Point(118, 65)
		Me._opnFlex_0.Name = "_opnFlex_0"
		Me._opnFlex_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._opnFlex_0.Size = New System.Drawing.Size(123, 25)
		Me._opnFlex_0.TabIndex = 7
		Me._opnFlex_0.TabStop = True
		Me._opnFlex_0.Text = "برگشت تغيير نرخ"
		Me._opnFlex_0.UseVisualStyleBackColor = False
		Me._opnFlex_0.Visible = False
		'
		'txtFinancYear
		'
		Me.txtFinancYear.AcceptsReturn = True
		Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
		Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinancYear.Location = New System.Drawing.Point(500, 16)
		Me.txtFinancYear.MaxLength = 0
		Me.txtFinancYear.Name = "txtFinancYear"
		Me.txtFinancYear.ReadOnly = True
		Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtFinancYear.Size = New System.Drawing.Size(53, 22)
		Me.txtFinancYear.TabIndex = 0
		Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdRet
		'
		Me.cmdRet.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRet.Image = CType(resources.GetObject("cmdRet.Image"), System.Drawing.Image)
		Me.cmdRet.Location = New System.Drawing.Point(15, 69)
		Me.cmdRet.Name = "cmdRet"
		Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdRet.Size = New System.Drawing.Size(50, 31)
		Me.cmdRet.TabIndex = 8
		Me.cmdRet.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdRet.UseVisualStyleBackColor = False
		'
		'SkinlblInvCode
		'
		Me.SkinlblInvCode.AutoSize = True
		Me.SkinlblInvCode.BackColor = System.Drawing.SystemColors.Control
		Me.SkinlblInvCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.SkinlblInvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SkinlblInvCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SkinlblInvCode.Location = New System.Drawing.Point(559, 73)
		Me.SkinlblInvCode.Name = "SkinlblInvCode"
		Me.SkinlblInvCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SkinlblInvCode.Size = New System.Drawing.Size(43, 13)
		Me.SkinlblInvCode.TabIndex = 25
		Me.SkinlblInvCode.Text = "کد انبار"
		Me.SkinlblInvCode.Visible = False
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(559, 46)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(54, 13)
		Me.Label2.TabIndex = 24
		Me.Label2.Text = "طبقه كالا"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(559, 17)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(62, 13)
		Me.Label1.TabIndex = 23
		Me.Label1.Text = "سال مالي"
		'
		'fraNewDoc
		'
		Me.fraNewDoc.BackColor = System.Drawing.SystemColors.Control
		Me.fraNewDoc.Controls.Add(Me.cmdDocGenerate)
		Me.fraNewDoc.Controls.Add(Me.SkinlblNewDocAlert)
		Me.fraNewDoc.Controls.Add(Me.skinLabel4)
		Me.fraNewDoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraNewDoc.Location = New System.Drawing.Point(1, 180)
		Me.fraNewDoc.Name = "fraNewDoc"
		Me.fraNewDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.fraNewDoc.Size = New System.Drawing.Size(481, 81)
		Me.fraNewDoc.TabIndex = 17
		Me.fraNewDoc.TabStop = False
		Me.fraNewDoc.Visible = False
		'
		'cmdDocGenerate
		'
		Me.cmdDocGenerate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDocGenerate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDocGenerate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdDocGenerate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDocGenerate.Location = New System.Drawing.Point(8, 56)
		Me.cmdDocGenerate.Name = "cmdDocGenerate"
		Me.cmdDocGenerate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdDocGenerate.Size = New System.Drawing.Size(105, 17)
		Me.cmdDocGenerate.TabIndex = 18
		Me.cmdDocGenerate.Text = "صدور اسناد"
		Me.cmdDocGenerate.UseVisualStyleBackColor = False
		'
		'SkinlblNewDocAlert
		'
		Me.SkinlblNewDocAlert.BackColor = System.Drawing.SystemColors.Control
		Me.SkinlblNewDocAlert.Cursor = System.Windows.Forms.Cursors.Default
		Me.SkinlblNewDocAlert.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SkinlblNewDocAlert.Location = New System.Drawing.Point(140, 28)
		Me.SkinlblNewDocAlert.Name = "SkinlblNewDocAlert"
		Me.SkinlblNewDocAlert.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SkinlblNewDocAlert.Size = New System.Drawing.Size(333, 45)
		Me.SkinlblNewDocAlert.TabIndex = 29
		Me.SkinlblNewDocAlert.Text = "عدد رسيد/تحويل انبار در سيستم وجود دارد كه نيازمند صدور سند حسابداري ناشي از تغي" & _
		"ير نرخهاي استاندارد باشد."
		Me.SkinlblNewDocAlert.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'skinLabel4
		'
		Me.skinLabel4.BackColor = System.Drawing.SystemColors.Control
		Me.skinLabel4.Cursor = System.Windows.Forms.Cursors.Default
		Me.skinLabel4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.skinLabel4.Location = New System.Drawing.Point(412, 8)
		Me.skinLabel4.Name = "skinLabel4"
		Me.skinLabel4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.skinLabel4.Size = New System.Drawing.Size(65, 17)
		Me.skinLabel4.TabIndex = 28
		Me.skinLabel4.Text = "هشدار !"
		Me.skinLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'fraNoDoc
		'
		Me.fraNoDoc.BackColor = System.Drawing.SystemColors.Control
		Me.fraNoDoc.Controls.Add(Me.SkinLabel6)
		Me.fraNoDoc.Controls.Add(Me.SkinLabel8)
		Me.fraNoDoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraNoDoc.Location = New System.Drawing.Point(0, 176)
		Me.fraNoDoc.Name = "fraNoDoc"
		Me.fraNoDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.fraNoDoc.Size = New System.Drawing.Size(481, 81)
		Me.fraNoDoc.TabIndex = 19
		Me.fraNoDoc.TabStop = False
		Me.fraNoDoc.Visible = False
		'
		'SkinLabel6
		'
		Me.SkinLabel6.BackColor = System.Drawing.SystemColors.Control
		Me.SkinLabel6.Cursor = System.Windows.Forms.Cursors.Default
		Me.SkinLabel6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SkinLabel6.Location = New System.Drawing.Point(128, 56)
		Me.SkinLabel6.Name = "SkinLabel6"
		Me.SkinLabel6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SkinLabel6.Size = New System.Drawing.Size(57, 17)
		Me.SkinLabel6.TabIndex = 31
		Me.SkinLabel6.Text = ":تاريخ سند"
		Me.SkinLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'SkinLabel8
		'
		Me.SkinLabel8.BackColor = System.Drawing.SystemColors.Control
		Me.SkinLabel8.Cursor = System.Windows.Forms.Cursors.Default
		Me.SkinLabel8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SkinLabel8.Location = New System.Drawing.Point(8, 12)
		Me.SkinLabel8.Name = "SkinLabel8"
		Me.SkinLabel8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SkinLabel8.Size = New System.Drawing.Size(469, 41)
		Me.SkinLabel8.TabIndex = 30
		Me.SkinLabel8.Text = "در حال حاضر در سيستم رسيد/تحويل انباري وجود ندارد كه نيازمند صدور سند حسابداري" & _
		" ناشي از تغيير نرخهاي استاندارد باشد."
		Me.SkinLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmUpdateStandardFee
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(638, 421)
		Me.Controls.Add(Me.Check3)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.fraNewDoc)
		Me.Controls.Add(Me.fraNoDoc)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUpdateStandardFee"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "اعمال تغييرات نرخ استاندارد"
		Me.Frame4.ResumeLayout(False)
		CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.fraNewDoc.ResumeLayout(False)
		Me.fraNoDoc.ResumeLayout(False)
		CType(Me.opnFlex, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.opnForm, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents opnFlex As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents opnForm As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents dcmGoodCat As System.Windows.Forms.ComboBox
#End Region
End Class
