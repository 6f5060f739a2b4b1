<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObsrvIntDetail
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
    Public WithEvents cmdChap As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
	Public WithEvents SumCred As System.Windows.Forms.TextBox
	Public WithEvents SumDebt As System.Windows.Forms.TextBox
    Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    Public WithEvents RemainCred As System.Windows.Forms.TextBox
    Public WithEvents RemainDebt As System.Windows.Forms.TextBox
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents DetailCode As System.Windows.Forms.TextBox
	Public WithEvents DetailDesc As System.Windows.Forms.TextBox
	Public WithEvents AsstantCode As System.Windows.Forms.TextBox
	Public WithEvents AsstantDesc As System.Windows.Forms.TextBox
    Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents SSFrame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdShowDoc As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObsrvIntDetail))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdChap = New System.Windows.Forms.Button
		Me.cmdNew = New System.Windows.Forms.Button
		Me.SSFrame1 = New System.Windows.Forms.GroupBox
		Me.SumCred = New System.Windows.Forms.TextBox
		Me.SumDebt = New System.Windows.Forms.TextBox
		Me.SSFrame2 = New System.Windows.Forms.GroupBox
		Me.RemainCred = New System.Windows.Forms.TextBox
		Me.RemainDebt = New System.Windows.Forms.TextBox
		Me.SSFrame3 = New System.Windows.Forms.GroupBox
		Me.txtTcost = New System.Windows.Forms.TextBox
		Me.txtFcost = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.FinancYear = New System.Windows.Forms.TextBox
		Me.DetailCode = New System.Windows.Forms.TextBox
		Me.DetailDesc = New System.Windows.Forms.TextBox
		Me.AsstantCode = New System.Windows.Forms.TextBox
		Me.AsstantDesc = New System.Windows.Forms.TextBox
		Me.SDocDate = New System.Windows.Forms.MaskedTextBox
		Me.EDocDate = New System.Windows.Forms.MaskedTextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.cmdShowDoc = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.adc = New System.Windows.Forms.BindingNavigator(Me.components)
		Me.adcIntDetailSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.DetailGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.SSFrame1.SuspendLayout()
		Me.SSFrame2.SuspendLayout()
		Me.SSFrame3.SuspendLayout()
		CType(Me.adc, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.adc.SuspendLayout()
		CType(Me.adcIntDetailSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdChap
		'
		Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
		Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdChap.Image = CType(resources.GetObject("cmdChap.Image"), System.Drawing.Image)
		Me.cmdChap.Location = New System.Drawing.Point(672, 399)
		Me.cmdChap.Name = "cmdChap"
		Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdChap.Size = New System.Drawing.Size(121, 33)
		Me.cmdChap.TabIndex = 25
		Me.cmdChap.Text = "چاپ"
		Me.cmdChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdChap.UseVisualStyleBackColor = False
		'
		'cmdNew
		'
		Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNew.Enabled = False
		Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
		Me.cmdNew.Location = New System.Drawing.Point(737, 433)
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNew.Size = New System.Drawing.Size(59, 33)
		Me.cmdNew.TabIndex = 7
		Me.cmdNew.Text = "جديد"
		Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdNew.UseVisualStyleBackColor = False
		'
		'SSFrame1
		'
		Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame1.Controls.Add(Me.SumCred)
		Me.SSFrame1.Controls.Add(Me.SumDebt)
		Me.SSFrame1.Enabled = False
		Me.SSFrame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame1.Location = New System.Drawing.Point(0, 358)
		Me.SSFrame1.Name = "SSFrame1"
		Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame1.Size = New System.Drawing.Size(666, 41)
		Me.SSFrame1.TabIndex = 9
		Me.SSFrame1.TabStop = False
		Me.SSFrame1.Text = "جمع "
		'
		'SumCred
		'
		Me.SumCred.AcceptsReturn = True
		Me.SumCred.BackColor = System.Drawing.SystemColors.Window
		Me.SumCred.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumCred.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SumCred.ForeColor = System.Drawing.Color.Black
		Me.SumCred.Location = New System.Drawing.Point(12, 14)
		Me.SumCred.MaxLength = 0
		Me.SumCred.Name = "SumCred"
		Me.SumCred.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumCred.Size = New System.Drawing.Size(145, 21)
		Me.SumCred.TabIndex = 22
		Me.SumCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SumDebt
		'
		Me.SumDebt.AcceptsReturn = True
		Me.SumDebt.BackColor = System.Drawing.SystemColors.Window
		Me.SumDebt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumDebt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SumDebt.ForeColor = System.Drawing.Color.Black
		Me.SumDebt.Location = New System.Drawing.Point(178, 14)
		Me.SumDebt.MaxLength = 0
		Me.SumDebt.Name = "SumDebt"
		Me.SumDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumDebt.Size = New System.Drawing.Size(145, 21)
		Me.SumDebt.TabIndex = 19
		Me.SumDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SSFrame2
		'
		Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame2.Controls.Add(Me.RemainCred)
		Me.SSFrame2.Controls.Add(Me.RemainDebt)
		Me.SSFrame2.Enabled = False
		Me.SSFrame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame2.Location = New System.Drawing.Point(3, 426)
		Me.SSFrame2.Name = "SSFrame2"
		Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame2.Size = New System.Drawing.Size(663, 41)
		Me.SSFrame2.TabIndex = 10
		Me.SSFrame2.TabStop = False
		Me.SSFrame2.Text = "مانده"
		'
		'RemainCred
		'
		Me.RemainCred.AcceptsReturn = True
		Me.RemainCred.BackColor = System.Drawing.SystemColors.Window
		Me.RemainCred.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RemainCred.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.RemainCred.ForeColor = System.Drawing.Color.Black
		Me.RemainCred.Location = New System.Drawing.Point(9, 14)
		Me.RemainCred.MaxLength = 0
		Me.RemainCred.Name = "RemainCred"
		Me.RemainCred.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RemainCred.Size = New System.Drawing.Size(145, 21)
		Me.RemainCred.TabIndex = 21
		Me.RemainCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'RemainDebt
		'
		Me.RemainDebt.AcceptsReturn = True
		Me.RemainDebt.BackColor = System.Drawing.SystemColors.Window
		Me.RemainDebt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RemainDebt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.RemainDebt.ForeColor = System.Drawing.Color.Black
		Me.RemainDebt.Location = New System.Drawing.Point(175, 14)
		Me.RemainDebt.MaxLength = 0
		Me.RemainDebt.Name = "RemainDebt"
		Me.RemainDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RemainDebt.Size = New System.Drawing.Size(145, 21)
		Me.RemainDebt.TabIndex = 20
		Me.RemainDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SSFrame3
		'
		Me.SSFrame3.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame3.Controls.Add(Me.txtTcost)
		Me.SSFrame3.Controls.Add(Me.txtFcost)
		Me.SSFrame3.Controls.Add(Me.Label2)
		Me.SSFrame3.Controls.Add(Me.Label6)
		Me.SSFrame3.Controls.Add(Me.FinancYear)
		Me.SSFrame3.Controls.Add(Me.DetailCode)
		Me.SSFrame3.Controls.Add(Me.DetailDesc)
		Me.SSFrame3.Controls.Add(Me.AsstantCode)
		Me.SSFrame3.Controls.Add(Me.AsstantDesc)
		Me.SSFrame3.Controls.Add(Me.SDocDate)
		Me.SSFrame3.Controls.Add(Me.EDocDate)
		Me.SSFrame3.Controls.Add(Me.Label1)
		Me.SSFrame3.Controls.Add(Me.Label3)
		Me.SSFrame3.Controls.Add(Me.Label4)
		Me.SSFrame3.Controls.Add(Me.Label5)
		Me.SSFrame3.Controls.Add(Me.Label7)
		Me.SSFrame3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SSFrame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame3.Location = New System.Drawing.Point(0, 0)
		Me.SSFrame3.Name = "SSFrame3"
		Me.SSFrame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame3.Size = New System.Drawing.Size(803, 89)
		Me.SSFrame3.TabIndex = 11
		Me.SSFrame3.TabStop = False
		'
		'txtTcost
		'
		Me.txtTcost.AcceptsReturn = True
		Me.txtTcost.BackColor = System.Drawing.SystemColors.Window
		Me.txtTcost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTcost.Enabled = False
		Me.txtTcost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtTcost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTcost.Location = New System.Drawing.Point(51, 61)
		Me.txtTcost.MaxLength = 4
		Me.txtTcost.Name = "txtTcost"
		Me.txtTcost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTcost.Size = New System.Drawing.Size(87, 21)
		Me.txtTcost.TabIndex = 58
		'
		'txtFcost
		'
		Me.txtFcost.AcceptsReturn = True
		Me.txtFcost.BackColor = System.Drawing.SystemColors.Window
		Me.txtFcost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFcost.Enabled = False
		Me.txtFcost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtFcost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFcost.Location = New System.Drawing.Point(215, 62)
		Me.txtFcost.MaxLength = 4
		Me.txtFcost.Name = "txtFcost"
		Me.txtFcost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFcost.Size = New System.Drawing.Size(86, 21)
		Me.txtFcost.TabIndex = 57
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(307, 65)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(73, 17)
		Me.Label2.TabIndex = 56
		Me.Label2.Text = ": ازمرکز "
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(144, 64)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(86, 17)
		Me.Label6.TabIndex = 55
		Me.Label6.Text = ": تامرکز "
		'
		'FinancYear
		'
		Me.FinancYear.AcceptsReturn = True
		Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
		Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FinancYear.Enabled = False
		Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FinancYear.Location = New System.Drawing.Point(642, 13)
		Me.FinancYear.MaxLength = 4
		Me.FinancYear.Name = "FinancYear"
		Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FinancYear.Size = New System.Drawing.Size(49, 21)
		Me.FinancYear.TabIndex = 0
		'
		'DetailCode
		'
		Me.DetailCode.AcceptsReturn = True
		Me.DetailCode.BackColor = System.Drawing.SystemColors.Window
		Me.DetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailCode.Enabled = False
		Me.DetailCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DetailCode.Location = New System.Drawing.Point(642, 65)
		Me.DetailCode.MaxLength = 6
		Me.DetailCode.Name = "DetailCode"
		Me.DetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailCode.Size = New System.Drawing.Size(49, 21)
		Me.DetailCode.TabIndex = 4
		'
		'DetailDesc
		'
		Me.DetailDesc.AcceptsReturn = True
		Me.DetailDesc.BackColor = System.Drawing.SystemColors.Window
		Me.DetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailDesc.Enabled = False
		Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailDesc.ForeColor = System.Drawing.Color.Black
		Me.DetailDesc.Location = New System.Drawing.Point(395, 69)
		Me.DetailDesc.MaxLength = 0
		Me.DetailDesc.Name = "DetailDesc"
		Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailDesc.Size = New System.Drawing.Size(241, 14)
		Me.DetailDesc.TabIndex = 13
		Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AsstantCode
		'
		Me.AsstantCode.AcceptsReturn = True
		Me.AsstantCode.BackColor = System.Drawing.SystemColors.Window
		Me.AsstantCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AsstantCode.Enabled = False
		Me.AsstantCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AsstantCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AsstantCode.Location = New System.Drawing.Point(642, 40)
		Me.AsstantCode.MaxLength = 6
		Me.AsstantCode.Name = "AsstantCode"
		Me.AsstantCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AsstantCode.Size = New System.Drawing.Size(49, 21)
		Me.AsstantCode.TabIndex = 3
		'
		'AsstantDesc
		'
		Me.AsstantDesc.AcceptsReturn = True
		Me.AsstantDesc.BackColor = System.Drawing.SystemColors.Window
		Me.AsstantDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AsstantDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AsstantDesc.Enabled = False
		Me.AsstantDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AsstantDesc.ForeColor = System.Drawing.Color.Black
		Me.AsstantDesc.Location = New System.Drawing.Point(395, 43)
		Me.AsstantDesc.MaxLength = 0
		Me.AsstantDesc.Name = "AsstantDesc"
		Me.AsstantDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AsstantDesc.Size = New System.Drawing.Size(241, 14)
		Me.AsstantDesc.TabIndex = 12
		Me.AsstantDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SDocDate
		'
		Me.SDocDate.AllowPromptAsInput = False
		Me.SDocDate.Enabled = False
		Me.SDocDate.Location = New System.Drawing.Point(215, 13)
		Me.SDocDate.Mask = "####/##/##"
		Me.SDocDate.Name = "SDocDate"
		Me.SDocDate.Size = New System.Drawing.Size(86, 22)
		Me.SDocDate.TabIndex = 1
		'
		'EDocDate
		'
		Me.EDocDate.AllowPromptAsInput = False
		Me.EDocDate.Enabled = False
		Me.EDocDate.Location = New System.Drawing.Point(51, 13)
		Me.EDocDate.Mask = "####/##/##"
		Me.EDocDate.Name = "EDocDate"
		Me.EDocDate.Size = New System.Drawing.Size(87, 22)
		Me.EDocDate.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(712, 17)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(49, 17)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = ": سال مالي"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(307, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(49, 17)
		Me.Label3.TabIndex = 17
		Me.Label3.Text = ": تاريخ از"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(144, 16)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(54, 17)
		Me.Label4.TabIndex = 16
		Me.Label4.Text = ": تاریخ تا"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(712, 69)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(89, 17)
		Me.Label5.TabIndex = 15
		Me.Label5.Text = ": حساب تفصيل  "
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(712, 43)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(81, 17)
		Me.Label7.TabIndex = 14
		Me.Label7.Text = ": حساب معين"
		'
		'cmdShowDoc
		'
		Me.cmdShowDoc.BackColor = System.Drawing.SystemColors.Control
		Me.cmdShowDoc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdShowDoc.Enabled = False
		Me.cmdShowDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdShowDoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdShowDoc.Image = CType(resources.GetObject("cmdShowDoc.Image"), System.Drawing.Image)
		Me.cmdShowDoc.Location = New System.Drawing.Point(672, 363)
		Me.cmdShowDoc.Name = "cmdShowDoc"
		Me.cmdShowDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdShowDoc.Size = New System.Drawing.Size(121, 33)
		Me.cmdShowDoc.TabIndex = 6
		Me.cmdShowDoc.Text = "مشاهده سند"
		Me.cmdShowDoc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdShowDoc.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.Location = New System.Drawing.Point(672, 434)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(59, 33)
		Me.cmdExit.TabIndex = 8
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'adc
		'
		Me.adc.AddNewItem = Nothing
		Me.adc.AutoSize = False
		Me.adc.BindingSource = Me.adcIntDetailSource
		Me.adc.CountItem = Me.BindingNavigatorCountItem
		Me.adc.DeleteItem = Nothing
		Me.adc.Dock = System.Windows.Forms.DockStyle.None
		Me.adc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.adc.Location = New System.Drawing.Point(8, 341)
		Me.adc.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.adc.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.adc.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.adc.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.adc.Name = "adc"
		Me.adc.PositionItem = Me.BindingNavigatorPositionItem
		Me.adc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.adc.Size = New System.Drawing.Size(800, 22)
		Me.adc.TabIndex = 29
		Me.adc.Text = "BindingNavigator1"
		'
		'adcIntDetailSource
		'
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 19)
		Me.BindingNavigatorCountItem.Text = "of {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		'
		'BindingNavigatorMoveFirstItem
		'
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		'
		'BindingNavigatorMovePreviousItem
		'
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		'
		'BindingNavigatorSeparator
		'
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 22)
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
		'BindingNavigatorSeparator1
		'
		Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 22)
		'
		'BindingNavigatorMoveNextItem
		'
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		'
		'BindingNavigatorMoveLastItem
		'
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		'
		'BindingNavigatorSeparator2
		'
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 22)
		'
		'DetailGrid
		'
		Me.DetailGrid.AllowFiltering = True
		Me.DetailGrid.AutoGenerateColumns = False
		Me.DetailGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.DetailGrid.Cols = 5
		Me.DetailGrid.ColumnInfo = resources.GetString("DetailGrid.ColumnInfo")
		Me.DetailGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
		Me.DetailGrid.FixedCols = 0
		Me.DetailGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.DetailGrid.Location = New System.Drawing.Point(0, 95)
		Me.DetailGrid.Name = "DetailGrid"
		Me.DetailGrid.NodeClosedPicture = Nothing
		Me.DetailGrid.NodeOpenPicture = Nothing
		Me.DetailGrid.OutlineCol = -1
		Me.DetailGrid.Rows = 1
		Me.DetailGrid.Size = New System.Drawing.Size(803, 243)
		Me.DetailGrid.StyleInfo = resources.GetString("DetailGrid.StyleInfo")
		Me.DetailGrid.TabIndex = 28
		Me.DetailGrid.TreeColor = System.Drawing.Color.DarkGray
		Me.DetailGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'frmObsrvIntDetail
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(805, 477)
		Me.ControlBox = False
		Me.Controls.Add(Me.adc)
		Me.Controls.Add(Me.DetailGrid)
		Me.Controls.Add(Me.cmdChap)
		Me.Controls.Add(Me.cmdNew)
		Me.Controls.Add(Me.SSFrame1)
		Me.Controls.Add(Me.SSFrame2)
		Me.Controls.Add(Me.SSFrame3)
		Me.Controls.Add(Me.cmdShowDoc)
		Me.Controls.Add(Me.cmdExit)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(111, 96)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmObsrvIntDetail"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "دفتر تفصيل"
		Me.SSFrame1.ResumeLayout(False)
		Me.SSFrame1.PerformLayout()
		Me.SSFrame2.ResumeLayout(False)
		Me.SSFrame2.PerformLayout()
		Me.SSFrame3.ResumeLayout(False)
		Me.SSFrame3.PerformLayout()
		CType(Me.adc, System.ComponentModel.ISupportInitialize).EndInit()
		Me.adc.ResumeLayout(False)
		Me.adc.PerformLayout()
		CType(Me.adcIntDetailSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents adc As System.Windows.Forms.BindingNavigator
    Friend WithEvents adcIntDetailSource As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DetailGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents txtTcost As System.Windows.Forms.TextBox
    Public WithEvents txtFcost As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
#End Region
End Class
