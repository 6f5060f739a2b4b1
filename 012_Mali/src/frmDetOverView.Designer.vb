<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetOverView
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
    Public WithEvents AstAccCode As System.Windows.Forms.TextBox
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents AstAccDesc As System.Windows.Forms.TextBox
    Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    Public WithEvents ObservIntDetail As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents RS As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
    Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
    Public WithEvents SumRemain As System.Windows.Forms.TextBox
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetOverView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdFieldRet = New System.Windows.Forms.Button()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.AstAccCode = New System.Windows.Forms.TextBox()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.AstAccDesc = New System.Windows.Forms.TextBox()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ObservIntDetail = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.RS = New System.Windows.Forms.TextBox()
        Me.SumDebtPrice = New System.Windows.Forms.TextBox()
        Me.SumCredPrice = New System.Windows.Forms.TextBox()
        Me.SumRemain = New System.Windows.Forms.TextBox()
        Me.adcDetailSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dgBallance = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.adcDetail = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Cmdsearch = New System.Windows.Forms.Button()
        Me.SSFrame1.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.adcDetailSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdFieldRet
        '
        Me.cmdFieldRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFieldRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFieldRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdFieldRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFieldRet.Image = CType(resources.GetObject("cmdFieldRet.Image"), System.Drawing.Image)
        Me.cmdFieldRet.Location = New System.Drawing.Point(12, 37)
        Me.cmdFieldRet.Name = "cmdFieldRet"
        Me.cmdFieldRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFieldRet.Size = New System.Drawing.Size(42, 28)
        Me.cmdFieldRet.TabIndex = 47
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
        Me.cmdChap.Location = New System.Drawing.Point(106, 468)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(90, 33)
        Me.cmdChap.TabIndex = 18
        Me.cmdChap.Text = "چاپ"
        Me.cmdChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdChap.UseVisualStyleBackColor = False
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.cmdFieldRet)
        Me.SSFrame1.Controls.Add(Me.AstAccCode)
        Me.SSFrame1.Controls.Add(Me.FinancYear)
        Me.SSFrame1.Controls.Add(Me.AstAccDesc)
        Me.SSFrame1.Controls.Add(Me.SDocDate)
        Me.SSFrame1.Controls.Add(Me.EDocDate)
        Me.SSFrame1.Controls.Add(Me.Label2)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Controls.Add(Me.Label4)
        Me.SSFrame1.Controls.Add(Me.Label1)
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, -2)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(805, 76)
        Me.SSFrame1.TabIndex = 7
        Me.SSFrame1.TabStop = False
        '
        'AstAccCode
        '
        Me.AstAccCode.AcceptsReturn = True
        Me.AstAccCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AstAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccCode.Location = New System.Drawing.Point(679, 44)
        Me.AstAccCode.MaxLength = 8
        Me.AstAccCode.Name = "AstAccCode"
        Me.AstAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstAccCode.Size = New System.Drawing.Size(49, 21)
        Me.AstAccCode.TabIndex = 3
        Me.AstAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.FinancYear.Location = New System.Drawing.Point(692, 12)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(36, 21)
        Me.FinancYear.TabIndex = 0
        '
        'AstAccDesc
        '
        Me.AstAccDesc.AcceptsReturn = True
        Me.AstAccDesc.BackColor = System.Drawing.SystemColors.Window
        Me.AstAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AstAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccDesc.Enabled = False
        Me.AstAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccDesc.Location = New System.Drawing.Point(395, 44)
        Me.AstAccDesc.MaxLength = 0
        Me.AstAccDesc.Name = "AstAccDesc"
        Me.AstAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstAccDesc.Size = New System.Drawing.Size(278, 21)
        Me.AstAccDesc.TabIndex = 9
        Me.AstAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SDocDate.Location = New System.Drawing.Point(264, 12)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(79, 21)
        Me.SDocDate.TabIndex = 1
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocDate.Location = New System.Drawing.Point(88, 11)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(79, 21)
        Me.EDocDate.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(743, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(50, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = ": سال مالي "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(362, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = ": ازتاريخ "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(182, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = ": تاتاريخ "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(736, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(67, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = ": حساب معين"
        '
        'ObservIntDetail
        '
        Me.ObservIntDetail.BackColor = System.Drawing.SystemColors.Control
        Me.ObservIntDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.ObservIntDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ObservIntDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ObservIntDetail.Image = CType(resources.GetObject("ObservIntDetail.Image"), System.Drawing.Image)
        Me.ObservIntDetail.Location = New System.Drawing.Point(203, 468)
        Me.ObservIntDetail.Name = "ObservIntDetail"
        Me.ObservIntDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ObservIntDetail.Size = New System.Drawing.Size(91, 33)
        Me.ObservIntDetail.TabIndex = 5
        Me.ObservIntDetail.Text = "دفتر تفصيل"
        Me.ObservIntDetail.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ObservIntDetail.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(10, 468)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(90, 33)
        Me.cmdExit.TabIndex = 6
        Me.cmdExit.Text = "خروج "
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.RS)
        Me.SSFrame2.Controls.Add(Me.SumDebtPrice)
        Me.SSFrame2.Controls.Add(Me.SumCredPrice)
        Me.SSFrame2.Controls.Add(Me.SumRemain)
        Me.SSFrame2.Enabled = False
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(2, 423)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(801, 39)
        Me.SSFrame2.TabIndex = 10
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
        Me.RS.Location = New System.Drawing.Point(10, 16)
        Me.RS.MaxLength = 0
        Me.RS.Name = "RS"
        Me.RS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RS.Size = New System.Drawing.Size(19, 13)
        Me.RS.TabIndex = 16
        Me.RS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPrice.Location = New System.Drawing.Point(339, 13)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(129, 20)
        Me.SumDebtPrice.TabIndex = 12
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPrice.Location = New System.Drawing.Point(200, 13)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(133, 20)
        Me.SumCredPrice.TabIndex = 11
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumRemain
        '
        Me.SumRemain.AcceptsReturn = True
        Me.SumRemain.BackColor = System.Drawing.SystemColors.Window
        Me.SumRemain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumRemain.ForeColor = System.Drawing.Color.Blue
        Me.SumRemain.Location = New System.Drawing.Point(6, 13)
        Me.SumRemain.MaxLength = 0
        Me.SumRemain.Name = "SumRemain"
        Me.SumRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumRemain.Size = New System.Drawing.Size(188, 20)
        Me.SumRemain.TabIndex = 17
        Me.SumRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'adcDetailSource
        '
        Me.adcDetailSource.AllowNew = True
        '
        'dgBallance
        '
        Me.dgBallance.AllowFiltering = True
        Me.dgBallance.AutoGenerateColumns = False
        Me.dgBallance.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.dgBallance.Cols = 6
        Me.dgBallance.ColumnInfo = resources.GetString("dgBallance.ColumnInfo")
        Me.dgBallance.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.dgBallance.FixedCols = 0
        Me.dgBallance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dgBallance.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgBallance.Location = New System.Drawing.Point(-5, 69)
        Me.dgBallance.Name = "dgBallance"
        Me.dgBallance.NodeClosedPicture = Nothing
        Me.dgBallance.NodeOpenPicture = Nothing
        Me.dgBallance.OutlineCol = -1
        Me.dgBallance.Rows = 1
        Me.dgBallance.Size = New System.Drawing.Size(810, 328)
        Me.dgBallance.StyleInfo = resources.GetString("dgBallance.StyleInfo")
        Me.dgBallance.TabIndex = 25
        Me.dgBallance.TreeColor = System.Drawing.Color.DarkGray
        Me.dgBallance.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'adcDetail
        '
        Me.adcDetail.AddNewItem = Nothing
        Me.adcDetail.AutoSize = False
        Me.adcDetail.BindingSource = Me.adcDetailSource
        Me.adcDetail.CountItem = Me.BindingNavigatorCountItem
        Me.adcDetail.DeleteItem = Nothing
        Me.adcDetail.Dock = System.Windows.Forms.DockStyle.None
        Me.adcDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcDetail.Location = New System.Drawing.Point(0, 400)
        Me.adcDetail.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcDetail.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcDetail.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcDetail.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcDetail.Name = "adcDetail"
        Me.adcDetail.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcDetail.Size = New System.Drawing.Size(802, 20)
        Me.adcDetail.TabIndex = 24
        Me.adcDetail.Text = "BindingNavigator1"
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
        'Cmdsearch
        '
        Me.Cmdsearch.BackColor = System.Drawing.SystemColors.Control
        Me.Cmdsearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmdsearch.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Cmdsearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmdsearch.Image = CType(resources.GetObject("Cmdsearch.Image"), System.Drawing.Image)
        Me.Cmdsearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmdsearch.Location = New System.Drawing.Point(711, 469)
        Me.Cmdsearch.Name = "Cmdsearch"
        Me.Cmdsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cmdsearch.Size = New System.Drawing.Size(91, 33)
        Me.Cmdsearch.TabIndex = 26
        Me.Cmdsearch.Text = "جستجو"
        Me.Cmdsearch.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Cmdsearch.UseVisualStyleBackColor = False
        '
        'frmDetOverView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(805, 505)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cmdsearch)
        Me.Controls.Add(Me.dgBallance)
        Me.Controls.Add(Me.adcDetail)
        Me.Controls.Add(Me.cmdChap)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me.ObservIntDetail)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.SSFrame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(75, 102)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetOverView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تراز تفصيل"
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        CType(Me.adcDetailSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcDetail.ResumeLayout(False)
        Me.adcDetail.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcDetailSource As System.Windows.Forms.BindingSource
    Friend WithEvents dgBallance As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents adcDetail As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdFieldRet As System.Windows.Forms.Button
    Public WithEvents Cmdsearch As System.Windows.Forms.Button
#End Region
End Class
