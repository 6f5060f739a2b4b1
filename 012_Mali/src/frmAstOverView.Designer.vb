<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAstOverView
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
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents TotAccDesc As System.Windows.Forms.TextBox
	Public WithEvents TotAccCode As System.Windows.Forms.TextBox
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdIntAst As System.Windows.Forms.Button
	Public WithEvents cmdDetOverView As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents RS As System.Windows.Forms.TextBox
	Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
	Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
	Public WithEvents SumRemain As System.Windows.Forms.TextBox
	Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAstOverView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdFieldRet = New System.Windows.Forms.Button()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.TotAccDesc = New System.Windows.Forms.TextBox()
        Me.TotAccCode = New System.Windows.Forms.TextBox()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdIntAst = New System.Windows.Forms.Button()
        Me.cmdDetOverView = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.RS = New System.Windows.Forms.TextBox()
        Me.SumCredPrice = New System.Windows.Forms.TextBox()
        Me.SumDebtPrice = New System.Windows.Forms.TextBox()
        Me.SumRemain = New System.Windows.Forms.TextBox()
        Me.adcAst = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.adcAstSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgBallance = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Cmdsearch = New System.Windows.Forms.Button()
        Me.SSFrame1.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.adcAst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcAst.SuspendLayout()
        CType(Me.adcAstSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFieldRet
        '
        Me.cmdFieldRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFieldRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFieldRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdFieldRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFieldRet.Image = CType(resources.GetObject("cmdFieldRet.Image"), System.Drawing.Image)
        Me.cmdFieldRet.Location = New System.Drawing.Point(12, 34)
        Me.cmdFieldRet.Name = "cmdFieldRet"
        Me.cmdFieldRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFieldRet.Size = New System.Drawing.Size(42, 28)
        Me.cmdFieldRet.TabIndex = 4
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
        Me.cmdChap.Location = New System.Drawing.Point(101, 465)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(90, 33)
        Me.cmdChap.TabIndex = 4
        Me.cmdChap.TabStop = False
        Me.cmdChap.Text = "چاپ"
        Me.cmdChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdChap.UseVisualStyleBackColor = False
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.cmdFieldRet)
        Me.SSFrame1.Controls.Add(Me.Text1)
        Me.SSFrame1.Controls.Add(Me.FinancYear)
        Me.SSFrame1.Controls.Add(Me.TotAccDesc)
        Me.SSFrame1.Controls.Add(Me.TotAccCode)
        Me.SSFrame1.Controls.Add(Me.SDocDate)
        Me.SSFrame1.Controls.Add(Me.EDocDate)
        Me.SSFrame1.Controls.Add(Me.Label4)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Controls.Add(Me.Label2)
        Me.SSFrame1.Controls.Add(Me.Label1)
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(804, 70)
        Me.SSFrame1.TabIndex = 0
        Me.SSFrame1.TabStop = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(473, 76)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text1.Size = New System.Drawing.Size(16, 20)
        Me.Text1.TabIndex = 10
        Me.Text1.Text = "Text1"
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Enabled = False
        Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(696, 10)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(41, 21)
        Me.FinancYear.TabIndex = 0
        '
        'TotAccDesc
        '
        Me.TotAccDesc.AcceptsReturn = True
        Me.TotAccDesc.BackColor = System.Drawing.SystemColors.Window
        Me.TotAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TotAccDesc.Enabled = False
        Me.TotAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TotAccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotAccDesc.Location = New System.Drawing.Point(386, 42)
        Me.TotAccDesc.MaxLength = 0
        Me.TotAccDesc.Name = "TotAccDesc"
        Me.TotAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotAccDesc.Size = New System.Drawing.Size(289, 21)
        Me.TotAccDesc.TabIndex = 5
        Me.TotAccDesc.TabStop = False
        Me.TotAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotAccCode
        '
        Me.TotAccCode.AcceptsReturn = True
        Me.TotAccCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotAccCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TotAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TotAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TotAccCode.Location = New System.Drawing.Point(681, 41)
        Me.TotAccCode.MaxLength = 0
        Me.TotAccCode.Name = "TotAccCode"
        Me.TotAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotAccCode.Size = New System.Drawing.Size(41, 21)
        Me.TotAccCode.TabIndex = 3
        Me.TotAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Location = New System.Drawing.Point(256, 13)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(79, 20)
        Me.SDocDate.TabIndex = 1
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Location = New System.Drawing.Point(88, 13)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(79, 20)
        Me.EDocDate.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(173, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = ": تاتاريخ "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(341, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ": ازتاريخ "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(743, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(50, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ": سال مالي "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(732, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = ": حساب كل"
        '
        'cmdIntAst
        '
        Me.cmdIntAst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIntAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIntAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIntAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIntAst.Image = CType(resources.GetObject("cmdIntAst.Image"), System.Drawing.Image)
        Me.cmdIntAst.Location = New System.Drawing.Point(293, 465)
        Me.cmdIntAst.Name = "cmdIntAst"
        Me.cmdIntAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIntAst.Size = New System.Drawing.Size(90, 33)
        Me.cmdIntAst.TabIndex = 3
        Me.cmdIntAst.TabStop = False
        Me.cmdIntAst.Text = "دفترمعين"
        Me.cmdIntAst.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdIntAst.UseVisualStyleBackColor = False
        '
        'cmdDetOverView
        '
        Me.cmdDetOverView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDetOverView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDetOverView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDetOverView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetOverView.Image = CType(resources.GetObject("cmdDetOverView.Image"), System.Drawing.Image)
        Me.cmdDetOverView.Location = New System.Drawing.Point(197, 465)
        Me.cmdDetOverView.Name = "cmdDetOverView"
        Me.cmdDetOverView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDetOverView.Size = New System.Drawing.Size(90, 33)
        Me.cmdDetOverView.TabIndex = 2
        Me.cmdDetOverView.TabStop = False
        Me.cmdDetOverView.Text = "ترازتفصيل"
        Me.cmdDetOverView.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDetOverView.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(5, 465)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(90, 33)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.TabStop = False
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.RS)
        Me.SSFrame2.Controls.Add(Me.SumCredPrice)
        Me.SSFrame2.Controls.Add(Me.SumDebtPrice)
        Me.SSFrame2.Controls.Add(Me.SumRemain)
        Me.SSFrame2.Enabled = False
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(1, 418)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(803, 41)
        Me.SSFrame2.TabIndex = 6
        Me.SSFrame2.TabStop = False
        Me.SSFrame2.Text = "جمع"
        '
        'RS
        '
        Me.RS.AcceptsReturn = True
        Me.RS.BackColor = System.Drawing.SystemColors.Window
        Me.RS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RS.ForeColor = System.Drawing.Color.Black
        Me.RS.Location = New System.Drawing.Point(12, 22)
        Me.RS.MaxLength = 0
        Me.RS.Name = "RS"
        Me.RS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RS.Size = New System.Drawing.Size(19, 13)
        Me.RS.TabIndex = 2
        Me.RS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPrice.Location = New System.Drawing.Point(196, 17)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(158, 21)
        Me.SumCredPrice.TabIndex = 1
        Me.SumCredPrice.TabStop = False
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPrice.Location = New System.Drawing.Point(360, 17)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtPrice.TabIndex = 0
        Me.SumDebtPrice.TabStop = False
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumRemain
        '
        Me.SumRemain.AcceptsReturn = True
        Me.SumRemain.BackColor = System.Drawing.SystemColors.Window
        Me.SumRemain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumRemain.ForeColor = System.Drawing.Color.Blue
        Me.SumRemain.Location = New System.Drawing.Point(6, 17)
        Me.SumRemain.MaxLength = 0
        Me.SumRemain.Name = "SumRemain"
        Me.SumRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumRemain.Size = New System.Drawing.Size(184, 21)
        Me.SumRemain.TabIndex = 3
        Me.SumRemain.TabStop = False
        Me.SumRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'adcAst
        '
        Me.adcAst.AddNewItem = Nothing
        Me.adcAst.AutoSize = False
        Me.adcAst.BindingSource = Me.adcAstSource
        Me.adcAst.CountItem = Me.BindingNavigatorCountItem
        Me.adcAst.DeleteItem = Nothing
        Me.adcAst.Dock = System.Windows.Forms.DockStyle.None
        Me.adcAst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcAst.Location = New System.Drawing.Point(1, 398)
        Me.adcAst.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcAst.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcAst.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcAst.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcAst.Name = "adcAst"
        Me.adcAst.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcAst.Size = New System.Drawing.Size(796, 20)
        Me.adcAst.TabIndex = 7
        Me.adcAst.Text = "BindingNavigator1"
        '
        'adcAstSource
        '
        Me.adcAstSource.AllowNew = True
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 17)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 17)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 17)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 20)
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
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 20)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 17)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 17)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'dgBallance
        '
        Me.dgBallance.AllowFiltering = True
        Me.dgBallance.AutoGenerateColumns = False
        Me.dgBallance.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.dgBallance.Cols = 6
        Me.dgBallance.ColumnInfo = resources.GetString("dgBallance.ColumnInfo")
        Me.dgBallance.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.dgBallance.FixedCols = 0
        Me.dgBallance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dgBallance.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgBallance.Location = New System.Drawing.Point(12, 76)
        Me.dgBallance.Name = "dgBallance"
        Me.dgBallance.NodeClosedPicture = Nothing
        Me.dgBallance.NodeOpenPicture = Nothing
        Me.dgBallance.OutlineCol = -1
        Me.dgBallance.Rows = 1
        Me.dgBallance.Size = New System.Drawing.Size(781, 319)
        Me.dgBallance.StyleInfo = resources.GetString("dgBallance.StyleInfo")
        Me.dgBallance.TabIndex = 1
        Me.dgBallance.TreeColor = System.Drawing.Color.DarkGray
        Me.dgBallance.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'Cmdsearch
        '
        Me.Cmdsearch.BackColor = System.Drawing.SystemColors.Control
        Me.Cmdsearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmdsearch.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Cmdsearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmdsearch.Image = CType(resources.GetObject("Cmdsearch.Image"), System.Drawing.Image)
        Me.Cmdsearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmdsearch.Location = New System.Drawing.Point(706, 466)
        Me.Cmdsearch.Name = "Cmdsearch"
        Me.Cmdsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cmdsearch.Size = New System.Drawing.Size(91, 33)
        Me.Cmdsearch.TabIndex = 18
        Me.Cmdsearch.Text = "جستجو"
        Me.Cmdsearch.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Cmdsearch.UseVisualStyleBackColor = False
        '
        'frmAstOverView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(805, 505)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cmdsearch)
        Me.Controls.Add(Me.dgBallance)
        Me.Controls.Add(Me.adcAst)
        Me.Controls.Add(Me.cmdChap)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me.cmdIntAst)
        Me.Controls.Add(Me.cmdDetOverView)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.SSFrame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(75, 102)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAstOverView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تراز معين"
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        CType(Me.adcAst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcAst.ResumeLayout(False)
        Me.adcAst.PerformLayout()
        CType(Me.adcAstSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcAst As System.Windows.Forms.BindingNavigator
    Friend WithEvents adcAstSource As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgBallance As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents cmdFieldRet As System.Windows.Forms.Button
    Public WithEvents Cmdsearch As System.Windows.Forms.Button
#End Region
End Class
