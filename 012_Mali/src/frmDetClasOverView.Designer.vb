<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetClasOverView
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
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    Public WithEvents cmdChap As System.Windows.Forms.Button
    Public WithEvents _ssdoctype_0 As System.Windows.Forms.RadioButton
    Public WithEvents _ssdoctype_1 As System.Windows.Forms.RadioButton
    Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdAstOverView As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents RS As System.Windows.Forms.TextBox
    Public WithEvents SumRemain As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
    Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents Book As System.Windows.Forms.Button
    Public WithEvents lblFind As System.Windows.Forms.Label
    Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetClasOverView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me._ssdoctype_0 = New System.Windows.Forms.RadioButton()
        Me._ssdoctype_1 = New System.Windows.Forms.RadioButton()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdAstOverView = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.RS = New System.Windows.Forms.TextBox()
        Me.SumRemain = New System.Windows.Forms.TextBox()
        Me.SumDebtPrice = New System.Windows.Forms.TextBox()
        Me.SumCredPrice = New System.Windows.Forms.TextBox()
        Me.Book = New System.Windows.Forms.Button()
        Me.lblFind = New System.Windows.Forms.Label()
        Me.ssdoctype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.dgBallance = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.adcTotalSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcTotal = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSFrame1.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcTotalSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcTotal.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdRet
        '
        Me.CmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(24, 12)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(59, 37)
        Me.CmdRet.TabIndex = 12
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازيابي")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'txtFind
        '
        Me.txtFind.AcceptsReturn = True
        Me.txtFind.BackColor = System.Drawing.SystemColors.Window
        Me.txtFind.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFind.Location = New System.Drawing.Point(318, 371)
        Me.txtFind.MaxLength = 0
        Me.txtFind.Name = "txtFind"
        Me.txtFind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFind.Size = New System.Drawing.Size(81, 21)
        Me.txtFind.TabIndex = 18
        Me.txtFind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFind.Visible = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(163, 247)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 19
        '
        'cmdChap
        '
        Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Location = New System.Drawing.Point(478, 419)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(57, 25)
        Me.cmdChap.TabIndex = 7
        Me.cmdChap.Text = "چاپ"
        Me.cmdChap.UseVisualStyleBackColor = False
        Me.cmdChap.Visible = False
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.CmdRet)
        Me.SSFrame1.Controls.Add(Me._ssdoctype_0)
        Me.SSFrame1.Controls.Add(Me._ssdoctype_1)
        Me.SSFrame1.Controls.Add(Me.SDocDate)
        Me.SSFrame1.Controls.Add(Me.EDocDate)
        Me.SSFrame1.Controls.Add(Me.Label2)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(694, 60)
        Me.SSFrame1.TabIndex = 8
        Me.SSFrame1.TabStop = False
        '
        '_ssdoctype_0
        '
        Me._ssdoctype_0.BackColor = System.Drawing.SystemColors.Control
        Me._ssdoctype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_0.Checked = True
        Me._ssdoctype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_0, CType(0, Short))
        Me._ssdoctype_0.Location = New System.Drawing.Point(585, 22)
        Me._ssdoctype_0.Name = "_ssdoctype_0"
        Me._ssdoctype_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_0.Size = New System.Drawing.Size(97, 17)
        Me._ssdoctype_0.TabIndex = 0
        Me._ssdoctype_0.TabStop = True
        Me._ssdoctype_0.Text = "همه اسناد"
        Me._ssdoctype_0.UseVisualStyleBackColor = False
        '
        '_ssdoctype_1
        '
        Me._ssdoctype_1.BackColor = System.Drawing.SystemColors.Control
        Me._ssdoctype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_1, CType(1, Short))
        Me._ssdoctype_1.Location = New System.Drawing.Point(481, 22)
        Me._ssdoctype_1.Name = "_ssdoctype_1"
        Me._ssdoctype_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_1.Size = New System.Drawing.Size(97, 17)
        Me._ssdoctype_1.TabIndex = 1
        Me._ssdoctype_1.TabStop = True
        Me._ssdoctype_1.Text = "اسناد دائم"
        Me._ssdoctype_1.UseVisualStyleBackColor = False
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SDocDate.Location = New System.Drawing.Point(337, 22)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(79, 21)
        Me.SDocDate.TabIndex = 2
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocDate.Location = New System.Drawing.Point(225, 22)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(79, 21)
        Me.EDocDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(425, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = ": ازتاريخ "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(313, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = ":تا"
        '
        'cmdAstOverView
        '
        Me.cmdAstOverView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAstOverView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAstOverView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdAstOverView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAstOverView.Location = New System.Drawing.Point(534, 363)
        Me.cmdAstOverView.Name = "cmdAstOverView"
        Me.cmdAstOverView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAstOverView.Size = New System.Drawing.Size(45, 33)
        Me.cmdAstOverView.TabIndex = 6
        Me.cmdAstOverView.Text = "دفتر تفصيل"
        Me.cmdAstOverView.UseVisualStyleBackColor = False
        Me.cmdAstOverView.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(494, 332)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(69, 25)
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "خروج "
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.RS)
        Me.SSFrame2.Controls.Add(Me.SumRemain)
        Me.SSFrame2.Controls.Add(Me.SumDebtPrice)
        Me.SSFrame2.Controls.Add(Me.SumCredPrice)
        Me.SSFrame2.Enabled = False
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(0, 320)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(482, 41)
        Me.SSFrame2.TabIndex = 12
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
        Me.RS.Location = New System.Drawing.Point(24, 15)
        Me.RS.MaxLength = 0
        Me.RS.Name = "RS"
        Me.RS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RS.Size = New System.Drawing.Size(49, 14)
        Me.RS.TabIndex = 16
        '
        'SumRemain
        '
        Me.SumRemain.AcceptsReturn = True
        Me.SumRemain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumRemain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumRemain.ForeColor = System.Drawing.Color.Black
        Me.SumRemain.Location = New System.Drawing.Point(79, 12)
        Me.SumRemain.MaxLength = 0
        Me.SumRemain.Name = "SumRemain"
        Me.SumRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumRemain.Size = New System.Drawing.Size(118, 21)
        Me.SumRemain.TabIndex = 15
        Me.SumRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Black
        Me.SumDebtPrice.Location = New System.Drawing.Point(325, 11)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(138, 21)
        Me.SumDebtPrice.TabIndex = 14
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Black
        Me.SumCredPrice.Location = New System.Drawing.Point(203, 11)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(116, 21)
        Me.SumCredPrice.TabIndex = 13
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Book
        '
        Me.Book.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Book.Cursor = System.Windows.Forms.Cursors.Default
        Me.Book.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Book.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Book.Location = New System.Drawing.Point(574, 332)
        Me.Book.Name = "Book"
        Me.Book.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Book.Size = New System.Drawing.Size(108, 25)
        Me.Book.TabIndex = 5
        Me.Book.Text = "تراز تفصيل"
        Me.Book.UseVisualStyleBackColor = False
        '
        'lblFind
        '
        Me.lblFind.BackColor = System.Drawing.SystemColors.Control
        Me.lblFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFind.Location = New System.Drawing.Point(406, 374)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFind.Size = New System.Drawing.Size(113, 17)
        Me.lblFind.TabIndex = 19
        Me.lblFind.Text = ": جستجو روي كدطبقه"
        Me.lblFind.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFind.Visible = False
        '
        'dgBallance
        '
        Me.dgBallance.AutoGenerateColumns = False
        Me.dgBallance.Cols = 6
        Me.dgBallance.ColumnInfo = resources.GetString("dgBallance.ColumnInfo")
        Me.dgBallance.DataSource = Me.adcTotalSource
        Me.dgBallance.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgBallance.FixedCols = 0
        Me.dgBallance.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.dgBallance.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgBallance.Location = New System.Drawing.Point(0, 60)
        Me.dgBallance.Name = "dgBallance"
        Me.dgBallance.NodeClosedPicture = Nothing
        Me.dgBallance.NodeOpenPicture = Nothing
        Me.dgBallance.OutlineCol = -1
        Me.dgBallance.Rows = 1
        Me.dgBallance.Size = New System.Drawing.Size(694, 243)
        Me.dgBallance.StyleInfo = resources.GetString("dgBallance.StyleInfo")
        Me.dgBallance.TabIndex = 22
        Me.dgBallance.TreeColor = System.Drawing.Color.DarkGray
        '
        'adcTotalSource
        '
        Me.adcTotalSource.AllowNew = False
        '
        'adcTotal
        '
        Me.adcTotal.AddNewItem = Nothing
        Me.adcTotal.AutoSize = False
        Me.adcTotal.BindingSource = Me.adcTotalSource
        Me.adcTotal.CountItem = Me.BindingNavigatorCountItem
        Me.adcTotal.DeleteItem = Nothing
        Me.adcTotal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcTotal.Location = New System.Drawing.Point(0, 303)
        Me.adcTotal.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcTotal.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcTotal.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcTotal.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcTotal.Name = "adcTotal"
        Me.adcTotal.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcTotal.Size = New System.Drawing.Size(694, 20)
        Me.adcTotal.TabIndex = 23
        Me.adcTotal.Text = "BindingNavigator1"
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
        'frmDetClasOverView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(694, 371)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcTotal)
        Me.Controls.Add(Me.dgBallance)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.Report1)
        Me.Controls.Add(Me.cmdChap)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me.cmdAstOverView)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.SSFrame2)
        Me.Controls.Add(Me.Book)
        Me.Controls.Add(Me.lblFind)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(75, 102)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetClasOverView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تراز طبقه تفصيل"
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBallance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcTotalSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcTotal.ResumeLayout(False)
        Me.adcTotal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgBallance As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents adcTotalSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcTotal As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents CmdRet As System.Windows.Forms.Button
#End Region
End Class
