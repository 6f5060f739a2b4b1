<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAstTarazView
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
	Public WithEvents txtFind As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents txtdetailAccDesc As System.Windows.Forms.TextBox
	Public WithEvents txtDetailAccCode As System.Windows.Forms.TextBox
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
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
    Public WithEvents lblFind As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAstTarazView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.txtdetailAccDesc = New System.Windows.Forms.TextBox()
        Me.txtDetailAccCode = New System.Windows.Forms.TextBox()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdIntAst = New System.Windows.Forms.Button()
        Me.cmdDetOverView = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.RS = New System.Windows.Forms.TextBox()
        Me.SumCredPrice = New System.Windows.Forms.TextBox()
        Me.SumDebtPrice = New System.Windows.Forms.TextBox()
        Me.SumRemain = New System.Windows.Forms.TextBox()
        Me.lblFind = New System.Windows.Forms.Label()
        Me.Shape1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.adcAstSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcAst = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.SSFrame1.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.adcAstSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcAst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcAst.SuspendLayout()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFind
        '
        Me.txtFind.AcceptsReturn = True
        Me.txtFind.BackColor = System.Drawing.SystemColors.Window
        Me.txtFind.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFind.Location = New System.Drawing.Point(345, 350)
        Me.txtFind.MaxLength = 0
        Me.txtFind.Name = "txtFind"
        Me.txtFind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFind.Size = New System.Drawing.Size(81, 20)
        Me.txtFind.TabIndex = 19
        Me.txtFind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.Text1)
        Me.SSFrame1.Controls.Add(Me.txtdetailAccDesc)
        Me.SSFrame1.Controls.Add(Me.txtDetailAccCode)
        Me.SSFrame1.Controls.Add(Me.SDocDate)
        Me.SSFrame1.Controls.Add(Me.EDocDate)
        Me.SSFrame1.Controls.Add(Me.Label4)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Controls.Add(Me.Label1)
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 24)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(591, 78)
        Me.SSFrame1.TabIndex = 8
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
        Me.Text1.TabIndex = 3
        Me.Text1.Text = "Text1"
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdetailAccDesc
        '
        Me.txtdetailAccDesc.AcceptsReturn = True
        Me.txtdetailAccDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtdetailAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdetailAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtdetailAccDesc.Enabled = False
        Me.txtdetailAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtdetailAccDesc.ForeColor = System.Drawing.Color.Blue
        Me.txtdetailAccDesc.Location = New System.Drawing.Point(152, 49)
        Me.txtdetailAccDesc.MaxLength = 0
        Me.txtdetailAccDesc.Name = "txtdetailAccDesc"
        Me.txtdetailAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtdetailAccDesc.Size = New System.Drawing.Size(289, 21)
        Me.txtdetailAccDesc.TabIndex = 10
        Me.txtdetailAccDesc.TabStop = False
        Me.txtdetailAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDetailAccCode
        '
        Me.txtDetailAccCode.AcceptsReturn = True
        Me.txtDetailAccCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDetailAccCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailAccCode.ForeColor = System.Drawing.Color.Blue
        Me.txtDetailAccCode.Location = New System.Drawing.Point(444, 49)
        Me.txtDetailAccCode.MaxLength = 0
        Me.txtDetailAccCode.Name = "txtDetailAccCode"
        Me.txtDetailAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDetailAccCode.Size = New System.Drawing.Size(41, 21)
        Me.txtDetailAccCode.TabIndex = 2
        Me.txtDetailAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Location = New System.Drawing.Point(404, 18)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(79, 20)
        Me.SDocDate.TabIndex = 0
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Location = New System.Drawing.Point(232, 17)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(79, 20)
        Me.EDocDate.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(313, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = ": تا تاريخ "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(489, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = ": ازتاريخ "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(491, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = ": حساب تفصيل"
        '
        'cmdIntAst
        '
        Me.cmdIntAst.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdIntAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIntAst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIntAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIntAst.Location = New System.Drawing.Point(496, 306)
        Me.cmdIntAst.Name = "cmdIntAst"
        Me.cmdIntAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIntAst.Size = New System.Drawing.Size(91, 25)
        Me.cmdIntAst.TabIndex = 5
        Me.cmdIntAst.Text = "دفتر تفصيل"
        Me.cmdIntAst.UseVisualStyleBackColor = False
        '
        'cmdDetOverView
        '
        Me.cmdDetOverView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDetOverView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDetOverView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDetOverView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetOverView.Location = New System.Drawing.Point(592, 336)
        Me.cmdDetOverView.Name = "cmdDetOverView"
        Me.cmdDetOverView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDetOverView.Size = New System.Drawing.Size(70, 33)
        Me.cmdDetOverView.TabIndex = 6
        Me.cmdDetOverView.Text = "ترازتفصيل"
        Me.cmdDetOverView.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(416, 306)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(67, 25)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "خروج"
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
        Me.SSFrame2.Location = New System.Drawing.Point(6, 294)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(392, 41)
        Me.SSFrame2.TabIndex = 11
        Me.SSFrame2.TabStop = False
        Me.SSFrame2.Text = "جمع"
        '
        'RS
        '
        Me.RS.AcceptsReturn = True
        Me.RS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RS.ForeColor = System.Drawing.Color.Black
        Me.RS.Location = New System.Drawing.Point(22, 17)
        Me.RS.MaxLength = 0
        Me.RS.Name = "RS"
        Me.RS.Size = New System.Drawing.Size(19, 14)
        Me.RS.TabIndex = 16
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Black
        Me.SumCredPrice.Location = New System.Drawing.Point(149, 14)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(120, 21)
        Me.SumCredPrice.TabIndex = 13
        Me.SumCredPrice.TabStop = False
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Black
        Me.SumDebtPrice.Location = New System.Drawing.Point(272, 14)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(118, 21)
        Me.SumDebtPrice.TabIndex = 12
        Me.SumDebtPrice.TabStop = False
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumRemain
        '
        Me.SumRemain.AcceptsReturn = True
        Me.SumRemain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumRemain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumRemain.ForeColor = System.Drawing.Color.Black
        Me.SumRemain.Location = New System.Drawing.Point(6, 13)
        Me.SumRemain.MaxLength = 0
        Me.SumRemain.Name = "SumRemain"
        Me.SumRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumRemain.Size = New System.Drawing.Size(140, 21)
        Me.SumRemain.TabIndex = 17
        Me.SumRemain.TabStop = False
        Me.SumRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFind
        '
        Me.lblFind.BackColor = System.Drawing.SystemColors.Control
        Me.lblFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFind.Location = New System.Drawing.Point(464, 352)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFind.Size = New System.Drawing.Size(121, 17)
        Me.lblFind.TabIndex = 20
        Me.lblFind.Text = ": جستجو روي كدحساب"
        Me.lblFind.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.Transparent
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(229, 3)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(137, 20)
        Me.Shape1.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(230, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(136, 20)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "تراز معين"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'adcAstSource
        '
        Me.adcAstSource.AllowNew = True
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
        Me.adcAst.Location = New System.Drawing.Point(1, 271)
        Me.adcAst.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcAst.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcAst.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcAst.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcAst.Name = "adcAst"
        Me.adcAst.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcAst.Size = New System.Drawing.Size(590, 20)
        Me.adcAst.TabIndex = 23
        Me.adcAst.Text = "BindingNavigator1"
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
        Me.dgBallance.AutoGenerateColumns = False
        Me.dgBallance.Cols = 6
        Me.dgBallance.ColumnInfo = resources.GetString("dgBallance.ColumnInfo")
        Me.dgBallance.DataSource = Me.adcAstSource
        Me.dgBallance.FixedCols = 0
        Me.dgBallance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dgBallance.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgBallance.Location = New System.Drawing.Point(0, 98)
        Me.dgBallance.Name = "dgBallance"
        Me.dgBallance.NodeClosedPicture = Nothing
        Me.dgBallance.NodeOpenPicture = Nothing
        Me.dgBallance.OutlineCol = -1
        Me.dgBallance.Rows = 1
        Me.dgBallance.Size = New System.Drawing.Size(598, 170)
        Me.dgBallance.StyleInfo = resources.GetString("dgBallance.StyleInfo")
        Me.dgBallance.TabIndex = 24
        Me.dgBallance.TreeColor = System.Drawing.Color.DarkGray
        '
        'frmAstTarazView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(595, 342)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgBallance)
        Me.Controls.Add(Me.adcAst)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me.cmdIntAst)
        Me.Controls.Add(Me.cmdDetOverView)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.SSFrame2)
        Me.Controls.Add(Me.lblFind)
        Me.Controls.Add(Me.Shape1)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(75, 102)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAstTarazView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تراز معين"
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        CType(Me.adcAstSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcAst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcAst.ResumeLayout(False)
        Me.adcAst.PerformLayout()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents adcAstSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcAst As System.Windows.Forms.BindingNavigator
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
#End Region
End Class
