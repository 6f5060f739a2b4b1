<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObvTotAllDoc
#Region "Windows Form Designer generated code "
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
	Public WithEvents cmdShowDoc As System.Windows.Forms.Button
	Public WithEvents SumDebt As System.Windows.Forms.TextBox
	Public WithEvents SumCred As System.Windows.Forms.TextBox
	Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents AccCode As System.Windows.Forms.TextBox
	Public WithEvents AccDesc As System.Windows.Forms.TextBox
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents SSFrame3 As System.Windows.Forms.GroupBox
	Public WithEvents RemainDebt As System.Windows.Forms.TextBox
	Public WithEvents RemainCred As System.Windows.Forms.TextBox
	Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdNew As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObvTotAllDoc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdFieldRet = New System.Windows.Forms.Button()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.cmdShowDoc = New System.Windows.Forms.Button()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.SumDebt = New System.Windows.Forms.TextBox()
        Me.SumCred = New System.Windows.Forms.TextBox()
        Me.SSFrame3 = New System.Windows.Forms.GroupBox()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.AccCode = New System.Windows.Forms.TextBox()
        Me.AccDesc = New System.Windows.Forms.TextBox()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.RemainDebt = New System.Windows.Forms.TextBox()
        Me.RemainCred = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.adcTotalPage = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.adcTotalPageSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllTotalPageGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFcost = New System.Windows.Forms.TextBox()
        Me.txtTcost = New System.Windows.Forms.TextBox()
        Me.SSFrame1.SuspendLayout()
        Me.SSFrame3.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.adcTotalPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcTotalPage.SuspendLayout()
        CType(Me.adcTotalPageSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AllTotalPageGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFieldRet
        '
        Me.cmdFieldRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFieldRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFieldRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdFieldRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFieldRet.Image = CType(resources.GetObject("cmdFieldRet.Image"), System.Drawing.Image)
        Me.cmdFieldRet.Location = New System.Drawing.Point(12, 32)
        Me.cmdFieldRet.Name = "cmdFieldRet"
        Me.cmdFieldRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFieldRet.Size = New System.Drawing.Size(53, 32)
        Me.cmdFieldRet.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.cmdFieldRet, "بازيابي فيلدها")
        Me.cmdFieldRet.UseVisualStyleBackColor = False
        '
        'cmdChap
        '
        Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Image = CType(resources.GetObject("cmdChap.Image"), System.Drawing.Image)
        Me.cmdChap.Location = New System.Drawing.Point(672, 432)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(121, 33)
        Me.cmdChap.TabIndex = 21
        Me.cmdChap.Text = "چاپ"
        Me.cmdChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdChap.UseVisualStyleBackColor = False
        '
        'cmdShowDoc
        '
        Me.cmdShowDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowDoc.Enabled = False
        Me.cmdShowDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdShowDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowDoc.Image = CType(resources.GetObject("cmdShowDoc.Image"), System.Drawing.Image)
        Me.cmdShowDoc.Location = New System.Drawing.Point(672, 395)
        Me.cmdShowDoc.Name = "cmdShowDoc"
        Me.cmdShowDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowDoc.Size = New System.Drawing.Size(121, 33)
        Me.cmdShowDoc.TabIndex = 20
        Me.cmdShowDoc.Text = "مشاهده سند"
        Me.cmdShowDoc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdShowDoc.UseVisualStyleBackColor = False
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.SumDebt)
        Me.SSFrame1.Controls.Add(Me.SumCred)
        Me.SSFrame1.Enabled = False
        Me.SSFrame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSFrame1.ForeColor = System.Drawing.Color.Black
        Me.SSFrame1.Location = New System.Drawing.Point(0, 406)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(666, 41)
        Me.SSFrame1.TabIndex = 4
        Me.SSFrame1.TabStop = False
        Me.SSFrame1.Text = "جمع"
        '
        'SumDebt
        '
        Me.SumDebt.AcceptsReturn = True
        Me.SumDebt.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebt.ForeColor = System.Drawing.Color.Black
        Me.SumDebt.Location = New System.Drawing.Point(171, 14)
        Me.SumDebt.MaxLength = 0
        Me.SumDebt.Name = "SumDebt"
        Me.SumDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebt.Size = New System.Drawing.Size(153, 21)
        Me.SumDebt.TabIndex = 17
        Me.SumDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCred
        '
        Me.SumCred.AcceptsReturn = True
        Me.SumCred.BackColor = System.Drawing.SystemColors.Window
        Me.SumCred.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCred.ForeColor = System.Drawing.Color.Black
        Me.SumCred.Location = New System.Drawing.Point(12, 14)
        Me.SumCred.MaxLength = 0
        Me.SumCred.Name = "SumCred"
        Me.SumCred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCred.Size = New System.Drawing.Size(153, 21)
        Me.SumCred.TabIndex = 11
        Me.SumCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SSFrame3
        '
        Me.SSFrame3.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame3.Controls.Add(Me.txtTcost)
        Me.SSFrame3.Controls.Add(Me.txtFcost)
        Me.SSFrame3.Controls.Add(Me.Label5)
        Me.SSFrame3.Controls.Add(Me.Label6)
        Me.SSFrame3.Controls.Add(Me.cmdFieldRet)
        Me.SSFrame3.Controls.Add(Me.cmdHelp)
        Me.SSFrame3.Controls.Add(Me.FinancYear)
        Me.SSFrame3.Controls.Add(Me.AccCode)
        Me.SSFrame3.Controls.Add(Me.AccDesc)
        Me.SSFrame3.Controls.Add(Me.SDocDate)
        Me.SSFrame3.Controls.Add(Me.EDocDate)
        Me.SSFrame3.Controls.Add(Me.Label1)
        Me.SSFrame3.Controls.Add(Me.Label2)
        Me.SSFrame3.Controls.Add(Me.Label3)
        Me.SSFrame3.Controls.Add(Me.Label4)
        Me.SSFrame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSFrame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame3.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame3.Name = "SSFrame3"
        Me.SSFrame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame3.Size = New System.Drawing.Size(803, 73)
        Me.SSFrame3.TabIndex = 5
        Me.SSFrame3.TabStop = False
        Me.SSFrame3.Text = "محدوده مشاهده"
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(778, 49)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdHelp.Size = New System.Drawing.Size(17, 17)
        Me.cmdHelp.TabIndex = 19
        Me.cmdHelp.Text = "?"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Enabled = False
        Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(658, 12)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(49, 21)
        Me.FinancYear.TabIndex = 0
        '
        'AccCode
        '
        Me.AccCode.AcceptsReturn = True
        Me.AccCode.BackColor = System.Drawing.SystemColors.Window
        Me.AccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AccCode.Enabled = False
        Me.AccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AccCode.Location = New System.Drawing.Point(658, 45)
        Me.AccCode.MaxLength = 4
        Me.AccCode.Name = "AccCode"
        Me.AccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AccCode.Size = New System.Drawing.Size(49, 21)
        Me.AccCode.TabIndex = 3
        '
        'AccDesc
        '
        Me.AccDesc.AcceptsReturn = True
        Me.AccDesc.BackColor = System.Drawing.SystemColors.Window
        Me.AccDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AccDesc.Enabled = False
        Me.AccDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccDesc.ForeColor = System.Drawing.Color.Black
        Me.AccDesc.Location = New System.Drawing.Point(484, 49)
        Me.AccDesc.MaxLength = 0
        Me.AccDesc.Name = "AccDesc"
        Me.AccDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AccDesc.Size = New System.Drawing.Size(168, 15)
        Me.AccDesc.TabIndex = 6
        Me.AccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Enabled = False
        Me.SDocDate.Location = New System.Drawing.Point(260, 12)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(86, 21)
        Me.SDocDate.TabIndex = 1
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Enabled = False
        Me.EDocDate.Location = New System.Drawing.Point(96, 12)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(87, 21)
        Me.EDocDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(717, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = ": سال مالي"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(352, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = ": ازتاريخ "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(189, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ": تاتاريخ "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(717, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(54, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = ": حساب كل"
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.RemainDebt)
        Me.SSFrame2.Controls.Add(Me.RemainCred)
        Me.SSFrame2.Enabled = False
        Me.SSFrame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSFrame2.ForeColor = System.Drawing.Color.Black
        Me.SSFrame2.Location = New System.Drawing.Point(0, 463)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(666, 41)
        Me.SSFrame2.TabIndex = 14
        Me.SSFrame2.TabStop = False
        Me.SSFrame2.Text = "مانده"
        '
        'RemainDebt
        '
        Me.RemainDebt.AcceptsReturn = True
        Me.RemainDebt.BackColor = System.Drawing.SystemColors.Window
        Me.RemainDebt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RemainDebt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RemainDebt.Location = New System.Drawing.Point(169, 14)
        Me.RemainDebt.MaxLength = 0
        Me.RemainDebt.Name = "RemainDebt"
        Me.RemainDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemainDebt.Size = New System.Drawing.Size(153, 21)
        Me.RemainDebt.TabIndex = 16
        Me.RemainDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RemainCred
        '
        Me.RemainCred.AcceptsReturn = True
        Me.RemainCred.BackColor = System.Drawing.SystemColors.Window
        Me.RemainCred.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RemainCred.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RemainCred.Location = New System.Drawing.Point(10, 14)
        Me.RemainCred.MaxLength = 0
        Me.RemainCred.Name = "RemainCred"
        Me.RemainCred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemainCred.Size = New System.Drawing.Size(153, 21)
        Me.RemainCred.TabIndex = 15
        Me.RemainCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(672, 470)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(59, 33)
        Me.cmdExit.TabIndex = 13
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Enabled = False
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(734, 470)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(59, 33)
        Me.cmdNew.TabIndex = 12
        Me.cmdNew.Text = "جديد"
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'adcTotalPage
        '
        Me.adcTotalPage.AddNewItem = Nothing
        Me.adcTotalPage.AutoSize = False
        Me.adcTotalPage.BindingSource = Me.adcTotalPageSource
        Me.adcTotalPage.CountItem = Me.BindingNavigatorCountItem
        Me.adcTotalPage.DeleteItem = Nothing
        Me.adcTotalPage.Dock = System.Windows.Forms.DockStyle.None
        Me.adcTotalPage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcTotalPage.Location = New System.Drawing.Point(0, 370)
        Me.adcTotalPage.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcTotalPage.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcTotalPage.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcTotalPage.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcTotalPage.Name = "adcTotalPage"
        Me.adcTotalPage.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcTotalPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.adcTotalPage.Size = New System.Drawing.Size(803, 22)
        Me.adcTotalPage.TabIndex = 31
        Me.adcTotalPage.Text = "BindingNavigator1"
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
        'AllTotalPageGrid
        '
        Me.AllTotalPageGrid.AllowFiltering = True
        Me.AllTotalPageGrid.AutoGenerateColumns = False
        Me.AllTotalPageGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.AllTotalPageGrid.Cols = 5
        Me.AllTotalPageGrid.ColumnInfo = resources.GetString("AllTotalPageGrid.ColumnInfo")
        Me.AllTotalPageGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.AllTotalPageGrid.FixedCols = 0
        Me.AllTotalPageGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AllTotalPageGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.AllTotalPageGrid.Location = New System.Drawing.Point(8, 86)
        Me.AllTotalPageGrid.Name = "AllTotalPageGrid"
        Me.AllTotalPageGrid.NodeClosedPicture = Nothing
        Me.AllTotalPageGrid.NodeOpenPicture = Nothing
        Me.AllTotalPageGrid.OutlineCol = -1
        Me.AllTotalPageGrid.Rows = 1
        Me.AllTotalPageGrid.Size = New System.Drawing.Size(795, 281)
        Me.AllTotalPageGrid.StyleInfo = resources.GetString("AllTotalPageGrid.StyleInfo")
        Me.AllTotalPageGrid.TabIndex = 30
        Me.AllTotalPageGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.AllTotalPageGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(352, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(89, 17)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = ": ازمرکز "
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(189, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(86, 17)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = ": تامرکز "
        '
        'txtFcost
        '
        Me.txtFcost.AcceptsReturn = True
        Me.txtFcost.BackColor = System.Drawing.SystemColors.Window
        Me.txtFcost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFcost.Enabled = False
        Me.txtFcost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFcost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFcost.Location = New System.Drawing.Point(260, 40)
        Me.txtFcost.MaxLength = 4
        Me.txtFcost.Name = "txtFcost"
        Me.txtFcost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFcost.Size = New System.Drawing.Size(86, 21)
        Me.txtFcost.TabIndex = 49
        '
        'txtTcost
        '
        Me.txtTcost.AcceptsReturn = True
        Me.txtTcost.BackColor = System.Drawing.SystemColors.Window
        Me.txtTcost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTcost.Enabled = False
        Me.txtTcost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTcost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTcost.Location = New System.Drawing.Point(96, 39)
        Me.txtTcost.MaxLength = 4
        Me.txtTcost.Name = "txtTcost"
        Me.txtTcost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTcost.Size = New System.Drawing.Size(87, 21)
        Me.txtTcost.TabIndex = 50
        '
        'frmObvTotAllDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(805, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcTotalPage)
        Me.Controls.Add(Me.AllTotalPageGrid)
        Me.Controls.Add(Me.cmdChap)
        Me.Controls.Add(Me.cmdShowDoc)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me.SSFrame3)
        Me.Controls.Add(Me.SSFrame2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdNew)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(92, 94)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObvTotAllDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دفتر كل"
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.SSFrame3.ResumeLayout(False)
        Me.SSFrame3.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        CType(Me.adcTotalPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcTotalPage.ResumeLayout(False)
        Me.adcTotalPage.PerformLayout()
        CType(Me.adcTotalPageSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AllTotalPageGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcTotalPage As System.Windows.Forms.BindingNavigator
    Friend WithEvents adcTotalPageSource As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AllTotalPageGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents cmdFieldRet As System.Windows.Forms.Button
    Public WithEvents txtTcost As System.Windows.Forms.TextBox
    Public WithEvents txtFcost As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
#End Region
End Class
