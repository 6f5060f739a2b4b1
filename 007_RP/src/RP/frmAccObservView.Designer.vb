Imports Microsoft.VisualBasic.Compatibility
Namespace RP
Partial Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccObservView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.FilterPanel = New C1.Win.C1Command.C1DockingTabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Opcode = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FromCost = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._ssdoctype_0 = New System.Windows.Forms.RadioButton()
        Me._ssdoctype_1 = New System.Windows.Forms.RadioButton()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.LblGFCost = New System.Windows.Forms.Label()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToDetail = New System.Windows.Forms.TextBox()
        Me.FromDetail = New System.Windows.Forms.TextBox()
        Me.ToAsstant = New C1.Win.C1Input.C1DropDownControl()
        Me.ToTotal = New C1.Win.C1Input.C1DropDownControl()
        Me.LblGFDet = New System.Windows.Forms.Label()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FromTotal = New C1.Win.C1Input.C1DropDownControl()
        Me.LblGTTot = New System.Windows.Forms.Label()
        Me.FromAsstant = New C1.Win.C1Input.C1DropDownControl()
        Me.LblGFAst = New System.Windows.Forms.Label()
        Me.LblGTDet = New System.Windows.Forms.Label()
        Me.ToCost = New System.Windows.Forms.TextBox()
        Me.DetailDesc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ArticleDesc = New System.Windows.Forms.TextBox()
        Me.SystemID = New System.Windows.Forms.ComboBox()
        Me.LblGTCost = New System.Windows.Forms.Label()
        Me.LblGTAst = New System.Windows.Forms.Label()
        Me.cmdFieldRet = New System.Windows.Forms.Button()
        Me.CmdResetDef = New System.Windows.Forms.Button()
        Me.ChkFirstDoc = New System.Windows.Forms.CheckBox()
        Me.LblGFTot = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ChkRemain = New System.Windows.Forms.CheckBox()
        Me.ChkSodZian = New System.Windows.Forms.CheckBox()
        Me.ChkEndDoc = New System.Windows.Forms.CheckBox()
        Me.ssdoctype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.reportTree = New System.Windows.Forms.TreeView()
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock()
        Me.C1DockingTab2 = New C1.Win.C1Command.C1DockingTab()
        Me.AstTab = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.AllTotalPageGrid = New DevExpress.XtraGrid.GridControl()
        Me.AllTotalPageView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GCredPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GDebtPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GArticleDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GDocNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GStrDocDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RPCHKTOTAL = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BookNav = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BookSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdChapF = New System.Windows.Forms.Button()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.cmdShowDoc = New System.Windows.Forms.Button()
        Me.SumCredRemain = New System.Windows.Forms.TextBox()
        Me.txtrs = New System.Windows.Forms.TextBox()
        Me.SumCredPrice = New System.Windows.Forms.TextBox()
        Me.SumDebtPrice = New System.Windows.Forms.TextBox()
        Me.SumDebtRemain = New System.Windows.Forms.TextBox()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.ToAsstant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromAsstant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab2.SuspendLayout()
        Me.AstTab.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.AllTotalPageGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AllTotalPageView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPCHKTOTAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BookNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BookNav.SuspendLayout()
        CType(Me.BookSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.C1DockingTab1.AlignTabs = System.Drawing.StringAlignment.Center
        Me.C1DockingTab1.AllowDrop = True
        Me.C1DockingTab1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTab1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1DockingTab1.CanAutoHide = True
        Me.C1DockingTab1.Controls.Add(Me.FilterPanel)
        Me.C1DockingTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 0)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.ShowCaption = True
        Me.C1DockingTab1.ShowSingleTab = False
        Me.C1DockingTab1.ShowToolTips = True
        Me.C1DockingTab1.Size = New System.Drawing.Size(771, 168)
        Me.C1DockingTab1.TabIndex = 0
        Me.C1DockingTab1.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fit
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.C1DockingTab1.TextDirection = C1.Win.C1Command.TabTextDirectionEnum.Horizontal
        Me.ToolTip1.SetToolTip(Me.C1DockingTab1, "فیلتر کردن پارامترها")
        Me.C1DockingTab1.UIStrings.Content = New String() {"DockingTabCloseTooltip:بستن", "DockingTabScrollPrevTooltip:چپ", "DockingTabScrollNextTooltip:راست", "DockingTabPinTooltip:مخفی"}
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'FilterPanel
        '
        Me.FilterPanel.AllowDrop = True
        Me.FilterPanel.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.FilterPanel.CaptionText = "فیلتر پارامترها"
        Me.FilterPanel.CaptionVisible = True
        Me.FilterPanel.Controls.Add(Me.TableLayoutPanel1)
        Me.FilterPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterPanel.Image = CType(resources.GetObject("FilterPanel.Image"), System.Drawing.Image)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(771, 164)
        Me.FilterPanel.TabIndex = 0
        Me.FilterPanel.Text = "فیلتر"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.Controls.Add(Me.Opcode, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FromCost, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._ssdoctype_0, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._ssdoctype_1, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EDocDate, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGFCost, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SDocDate, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ToDetail, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FromDetail, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToAsstant, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToTotal, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGFDet, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FinancYear, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FromTotal, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGTTot, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FromAsstant, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGFAst, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGTDet, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToCost, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailDesc, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ArticleDesc, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SystemID, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGTCost, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGTAst, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdFieldRet, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdResetDef, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ChkFirstDoc, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGFTot, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdExit, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ChkRemain, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ChkSodZian, 8, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ChkEndDoc, 8, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 21)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(771, 143)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Opcode
        '
        Me.Opcode.DisplayMember = "DocDesc"
        Me.Opcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Opcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Opcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Opcode.Location = New System.Drawing.Point(434, 87)
        Me.Opcode.Name = "Opcode"
        Me.Opcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opcode.Size = New System.Drawing.Size(79, 22)
        Me.Opcode.TabIndex = 30
        Me.Opcode.ValueMember = "OpCode"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(689, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(79, 28)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = ": کدسیستم "
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(179, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(79, 28)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = ": نوع اسناد"
        '
        'FromCost
        '
        Me.FromCost.AcceptsReturn = True
        Me.FromCost.BackColor = System.Drawing.SystemColors.Window
        Me.FromCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FromCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FromCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FromCost.Location = New System.Drawing.Point(264, 59)
        Me.FromCost.MaxLength = 6
        Me.FromCost.Name = "FromCost"
        Me.FromCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromCost.Size = New System.Drawing.Size(79, 21)
        Me.FromCost.TabIndex = 23
        Me.FromCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(349, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(79, 28)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = ": تا تاريخ "
        '
        '_ssdoctype_0
        '
        Me._ssdoctype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_0.Checked = True
        Me._ssdoctype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me._ssdoctype_0.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ssdoctype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ssdoctype_0.Location = New System.Drawing.Point(94, 3)
        Me._ssdoctype_0.Name = "_ssdoctype_0"
        Me._ssdoctype_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_0.Size = New System.Drawing.Size(79, 22)
        Me._ssdoctype_0.TabIndex = 7
        Me._ssdoctype_0.TabStop = True
        Me._ssdoctype_0.Text = "همه اسناد"
        Me._ssdoctype_0.UseVisualStyleBackColor = False
        '
        '_ssdoctype_1
        '
        Me._ssdoctype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._ssdoctype_1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ssdoctype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ssdoctype_1.Location = New System.Drawing.Point(3, 3)
        Me._ssdoctype_1.Name = "_ssdoctype_1"
        Me._ssdoctype_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_1.Size = New System.Drawing.Size(85, 22)
        Me._ssdoctype_1.TabIndex = 8
        Me._ssdoctype_1.Text = "اسناد دائم"
        Me._ssdoctype_1.UseVisualStyleBackColor = False
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EDocDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EDocDate.Location = New System.Drawing.Point(264, 3)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDocDate.Size = New System.Drawing.Size(79, 21)
        Me.EDocDate.TabIndex = 5
        Me.EDocDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblGFCost
        '
        Me.LblGFCost.BackColor = System.Drawing.Color.Transparent
        Me.LblGFCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGFCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGFCost.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGFCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFCost.Location = New System.Drawing.Point(349, 56)
        Me.LblGFCost.Name = "LblGFCost"
        Me.LblGFCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFCost.Size = New System.Drawing.Size(79, 28)
        Me.LblGFCost.TabIndex = 22
        Me.LblGFCost.Text = ":حساب مرکز فعالیت از"
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SDocDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SDocDate.Location = New System.Drawing.Point(434, 3)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDocDate.Size = New System.Drawing.Size(79, 21)
        Me.SDocDate.TabIndex = 3
        Me.SDocDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(519, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(79, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = ": از تاريخ "
        '
        'ToDetail
        '
        Me.ToDetail.AcceptsReturn = True
        Me.ToDetail.BackColor = System.Drawing.SystemColors.Window
        Me.ToDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ToDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToDetail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToDetail.Location = New System.Drawing.Point(434, 59)
        Me.ToDetail.MaxLength = 9
        Me.ToDetail.Name = "ToDetail"
        Me.ToDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToDetail.Size = New System.Drawing.Size(79, 21)
        Me.ToDetail.TabIndex = 21
        Me.ToDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FromDetail
        '
        Me.FromDetail.AcceptsReturn = True
        Me.FromDetail.BackColor = System.Drawing.SystemColors.Window
        Me.FromDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FromDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FromDetail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FromDetail.Location = New System.Drawing.Point(604, 59)
        Me.FromDetail.MaxLength = 6
        Me.FromDetail.Name = "FromDetail"
        Me.FromDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromDetail.Size = New System.Drawing.Size(79, 21)
        Me.FromDetail.TabIndex = 19
        Me.FromDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToAsstant
        '
        Me.ToAsstant.BackColor = System.Drawing.SystemColors.Window
        Me.ToAsstant.BorderColor = System.Drawing.Color.Black
        Me.ToAsstant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToAsstant.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.ToAsstant.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ToAsstant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.ToAsstant.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ToAsstant.Location = New System.Drawing.Point(94, 31)
        Me.ToAsstant.Name = "ToAsstant"
        Me.ToAsstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToAsstant.Size = New System.Drawing.Size(79, 22)
        Me.ToAsstant.TabIndex = 16
        Me.ToAsstant.Tag = Nothing
        Me.ToAsstant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToAsstant.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToAsstant.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'ToTotal
        '
        Me.ToTotal.BackColor = System.Drawing.SystemColors.Window
        Me.ToTotal.BorderColor = System.Drawing.Color.Black
        Me.ToTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToTotal.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.ToTotal.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ToTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.ToTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ToTotal.Location = New System.Drawing.Point(434, 31)
        Me.ToTotal.Name = "ToTotal"
        Me.ToTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToTotal.Size = New System.Drawing.Size(79, 22)
        Me.ToTotal.TabIndex = 12
        Me.ToTotal.Tag = Nothing
        Me.ToTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToTotal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToTotal.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'LblGFDet
        '
        Me.LblGFDet.BackColor = System.Drawing.Color.Transparent
        Me.LblGFDet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGFDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGFDet.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGFDet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFDet.Location = New System.Drawing.Point(689, 56)
        Me.LblGFDet.Name = "LblGFDet"
        Me.LblGFDet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFDet.Size = New System.Drawing.Size(79, 28)
        Me.LblGFDet.TabIndex = 18
        Me.LblGFDet.Text = ": حساب تفصیل از"
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(604, 3)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(79, 21)
        Me.FinancYear.TabIndex = 1
        Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(689, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(79, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ": سال مالي "
        '
        'FromTotal
        '
        Me.FromTotal.BackColor = System.Drawing.Color.White
        Me.FromTotal.BorderColor = System.Drawing.Color.Black
        Me.FromTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromTotal.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FromTotal.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.FromTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.FromTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.FromTotal.Location = New System.Drawing.Point(604, 31)
        Me.FromTotal.Name = "FromTotal"
        Me.FromTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromTotal.Size = New System.Drawing.Size(79, 22)
        Me.FromTotal.TabIndex = 10
        Me.FromTotal.Tag = Nothing
        Me.FromTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.FromTotal, "لب")
        Me.FromTotal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.FromTotal.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'LblGTTot
        '
        Me.LblGTTot.BackColor = System.Drawing.Color.Transparent
        Me.LblGTTot.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTTot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTTot.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGTTot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTTot.Location = New System.Drawing.Point(519, 28)
        Me.LblGTTot.Name = "LblGTTot"
        Me.LblGTTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTTot.Size = New System.Drawing.Size(79, 28)
        Me.LblGTTot.TabIndex = 11
        Me.LblGTTot.Text = ": حساب کل تا"
        '
        'FromAsstant
        '
        Me.FromAsstant.BackColor = System.Drawing.SystemColors.Window
        Me.FromAsstant.BorderColor = System.Drawing.Color.Black
        Me.FromAsstant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromAsstant.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FromAsstant.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.FromAsstant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.FromAsstant.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.FromAsstant.Location = New System.Drawing.Point(264, 31)
        Me.FromAsstant.Name = "FromAsstant"
        Me.FromAsstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromAsstant.Size = New System.Drawing.Size(79, 22)
        Me.FromAsstant.TabIndex = 14
        Me.FromAsstant.Tag = Nothing
        Me.FromAsstant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FromAsstant.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.FromAsstant.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'LblGFAst
        '
        Me.LblGFAst.BackColor = System.Drawing.Color.Transparent
        Me.LblGFAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGFAst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGFAst.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGFAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFAst.Location = New System.Drawing.Point(349, 28)
        Me.LblGFAst.Name = "LblGFAst"
        Me.LblGFAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFAst.Size = New System.Drawing.Size(79, 28)
        Me.LblGFAst.TabIndex = 13
        Me.LblGFAst.Text = ": حساب معین از"
        '
        'LblGTDet
        '
        Me.LblGTDet.BackColor = System.Drawing.Color.Transparent
        Me.LblGTDet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTDet.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGTDet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTDet.Location = New System.Drawing.Point(519, 56)
        Me.LblGTDet.Name = "LblGTDet"
        Me.LblGTDet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTDet.Size = New System.Drawing.Size(79, 28)
        Me.LblGTDet.TabIndex = 20
        Me.LblGTDet.Text = ": حساب تفصیل تا"
        '
        'ToCost
        '
        Me.ToCost.AcceptsReturn = True
        Me.ToCost.BackColor = System.Drawing.SystemColors.Window
        Me.ToCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ToCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToCost.Location = New System.Drawing.Point(94, 59)
        Me.ToCost.MaxLength = 9
        Me.ToCost.Name = "ToCost"
        Me.ToCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToCost.Size = New System.Drawing.Size(79, 21)
        Me.ToCost.TabIndex = 25
        Me.ToCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailDesc
        '
        Me.DetailDesc.AcceptsReturn = True
        Me.DetailDesc.BackColor = System.Drawing.SystemColors.Window
        Me.DetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailDesc.Location = New System.Drawing.Point(264, 87)
        Me.DetailDesc.MaxLength = 20
        Me.DetailDesc.Name = "DetailDesc"
        Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc.Size = New System.Drawing.Size(79, 21)
        Me.DetailDesc.TabIndex = 32
        Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(349, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(79, 28)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = ": شرح تفصیل"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(519, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(79, 28)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = ":  کدعملیات"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(179, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(79, 28)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = ": شرح سند"
        '
        'ArticleDesc
        '
        Me.ArticleDesc.AcceptsReturn = True
        Me.ArticleDesc.BackColor = System.Drawing.SystemColors.Window
        Me.ArticleDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArticleDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArticleDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArticleDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ArticleDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArticleDesc.Location = New System.Drawing.Point(94, 87)
        Me.ArticleDesc.MaxLength = 20
        Me.ArticleDesc.Name = "ArticleDesc"
        Me.ArticleDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArticleDesc.Size = New System.Drawing.Size(79, 21)
        Me.ArticleDesc.TabIndex = 34
        Me.ArticleDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SystemID
        '
        Me.SystemID.DisplayMember = "SysDesc"
        Me.SystemID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SystemID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SystemID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SystemID.Location = New System.Drawing.Point(604, 87)
        Me.SystemID.Name = "SystemID"
        Me.SystemID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SystemID.Size = New System.Drawing.Size(79, 22)
        Me.SystemID.TabIndex = 28
        Me.SystemID.ValueMember = "SysCode"
        '
        'LblGTCost
        '
        Me.LblGTCost.BackColor = System.Drawing.Color.Transparent
        Me.LblGTCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTCost.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGTCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTCost.Location = New System.Drawing.Point(179, 56)
        Me.LblGTCost.Name = "LblGTCost"
        Me.LblGTCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTCost.Size = New System.Drawing.Size(79, 28)
        Me.LblGTCost.TabIndex = 24
        Me.LblGTCost.Text = ":حساب مرکز فعالیت تا"
        '
        'LblGTAst
        '
        Me.LblGTAst.BackColor = System.Drawing.Color.Transparent
        Me.LblGTAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTAst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTAst.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGTAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTAst.Location = New System.Drawing.Point(179, 28)
        Me.LblGTAst.Name = "LblGTAst"
        Me.LblGTAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTAst.Size = New System.Drawing.Size(79, 28)
        Me.LblGTAst.TabIndex = 15
        Me.LblGTAst.Text = ": حساب معین تا"
        '
        'cmdFieldRet
        '
        Me.cmdFieldRet.AutoSize = True
        Me.cmdFieldRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFieldRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFieldRet.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.cmdFieldRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFieldRet.Image = CType(resources.GetObject("cmdFieldRet.Image"), System.Drawing.Image)
        Me.cmdFieldRet.Location = New System.Drawing.Point(689, 115)
        Me.cmdFieldRet.Name = "cmdFieldRet"
        Me.cmdFieldRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFieldRet.Size = New System.Drawing.Size(79, 22)
        Me.cmdFieldRet.TabIndex = 36
        Me.cmdFieldRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.cmdFieldRet, "بازیابی")
        Me.cmdFieldRet.UseVisualStyleBackColor = False
        '
        'CmdResetDef
        '
        Me.CmdResetDef.AutoSize = True
        Me.CmdResetDef.BackColor = System.Drawing.SystemColors.Control
        Me.CmdResetDef.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdResetDef.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.CmdResetDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdResetDef.Image = CType(resources.GetObject("CmdResetDef.Image"), System.Drawing.Image)
        Me.CmdResetDef.Location = New System.Drawing.Point(604, 115)
        Me.CmdResetDef.Name = "CmdResetDef"
        Me.CmdResetDef.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdResetDef.Size = New System.Drawing.Size(79, 22)
        Me.CmdResetDef.TabIndex = 37
        Me.CmdResetDef.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdResetDef, "شرایط اولیه")
        Me.CmdResetDef.UseVisualStyleBackColor = False
        '
        'ChkFirstDoc
        '
        Me.ChkFirstDoc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFirstDoc.Checked = True
        Me.ChkFirstDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFirstDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkFirstDoc.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFirstDoc.Location = New System.Drawing.Point(3, 31)
        Me.ChkFirstDoc.Name = "ChkFirstDoc"
        Me.ChkFirstDoc.Size = New System.Drawing.Size(85, 22)
        Me.ChkFirstDoc.TabIndex = 17
        Me.ChkFirstDoc.TabStop = False
        Me.ChkFirstDoc.Text = "افتتاحیه"
        Me.ChkFirstDoc.UseVisualStyleBackColor = True
        '
        'LblGFTot
        '
        Me.LblGFTot.BackColor = System.Drawing.Color.Transparent
        Me.LblGFTot.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGFTot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGFTot.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGFTot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFTot.Location = New System.Drawing.Point(689, 28)
        Me.LblGFTot.Name = "LblGFTot"
        Me.LblGFTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFTot.Size = New System.Drawing.Size(79, 28)
        Me.LblGFTot.TabIndex = 9
        Me.LblGFTot.Text = ": حساب کل از "
        '
        'cmdExit
        '
        Me.cmdExit.AutoSize = True
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(94, 115)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(79, 22)
        Me.cmdExit.TabIndex = 38
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج ")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'ChkRemain
        '
        Me.ChkRemain.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRemain.Checked = True
        Me.ChkRemain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRemain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkRemain.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRemain.Location = New System.Drawing.Point(3, 115)
        Me.ChkRemain.Name = "ChkRemain"
        Me.ChkRemain.Size = New System.Drawing.Size(85, 25)
        Me.ChkRemain.TabIndex = 39
        Me.ChkRemain.TabStop = False
        Me.ChkRemain.Text = "نقل مانده"
        Me.ChkRemain.UseVisualStyleBackColor = True
        '
        'ChkSodZian
        '
        Me.ChkSodZian.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSodZian.Checked = True
        Me.ChkSodZian.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSodZian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkSodZian.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSodZian.Location = New System.Drawing.Point(3, 87)
        Me.ChkSodZian.Name = "ChkSodZian"
        Me.ChkSodZian.Size = New System.Drawing.Size(85, 22)
        Me.ChkSodZian.TabIndex = 35
        Me.ChkSodZian.TabStop = False
        Me.ChkSodZian.Text = "سودوزیان"
        Me.ChkSodZian.UseVisualStyleBackColor = True
        '
        'ChkEndDoc
        '
        Me.ChkEndDoc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkEndDoc.Checked = True
        Me.ChkEndDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEndDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkEndDoc.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkEndDoc.Location = New System.Drawing.Point(3, 59)
        Me.ChkEndDoc.Name = "ChkEndDoc"
        Me.ChkEndDoc.Size = New System.Drawing.Size(85, 22)
        Me.ChkEndDoc.TabIndex = 26
        Me.ChkEndDoc.TabStop = False
        Me.ChkEndDoc.Text = "اختتامیه"
        Me.ChkEndDoc.UseVisualStyleBackColor = True
        '
        'reportTree
        '
        Me.reportTree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.reportTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.reportTree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.reportTree.LineColor = System.Drawing.Color.Empty
        Me.reportTree.Location = New System.Drawing.Point(0, 22)
        Me.reportTree.Name = "reportTree"
        Me.reportTree.Size = New System.Drawing.Size(525, 449)
        Me.reportTree.TabIndex = 4
        '
        'C1CommandDock1
        '
        Me.C1CommandDock1.Controls.Add(Me.C1DockingTab1)
        Me.C1CommandDock1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1CommandDock1.Id = 1
        Me.C1CommandDock1.Location = New System.Drawing.Point(0, 0)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.Size = New System.Drawing.Size(771, 168)
        '
        'C1DockingTab2
        '
        Me.C1DockingTab2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1DockingTab2.Controls.Add(Me.AstTab)
        Me.C1DockingTab2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1DockingTab2.Location = New System.Drawing.Point(0, 168)
        Me.C1DockingTab2.Name = "C1DockingTab2"
        Me.C1DockingTab2.ShowSingleTab = False
        Me.C1DockingTab2.Size = New System.Drawing.Size(771, 424)
        Me.C1DockingTab2.TabIndex = 1
        Me.C1DockingTab2.TabLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1DockingTab2.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fit
        Me.C1DockingTab2.TabsSpacing = 5
        Me.C1DockingTab2.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.C1DockingTab2.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1DockingTab2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'AstTab
        '
        Me.AstTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AstTab.CaptionText = "دفتر"
        Me.AstTab.Controls.Add(Me.GroupBox3)
        Me.AstTab.Controls.Add(Me.GroupBox1)
        Me.AstTab.Location = New System.Drawing.Point(1, 1)
        Me.AstTab.Name = "AstTab"
        Me.AstTab.Size = New System.Drawing.Size(769, 422)
        Me.AstTab.TabIndex = 0
        Me.AstTab.Text = "دفتر"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.AllTotalPageGrid)
        Me.GroupBox3.Controls.Add(Me.BookNav)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(769, 338)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'AllTotalPageGrid
        '
        Me.AllTotalPageGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AllTotalPageGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AllTotalPageGrid.Location = New System.Drawing.Point(3, 17)
        Me.AllTotalPageGrid.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.AllTotalPageGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.AllTotalPageGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.AllTotalPageGrid.MainView = Me.AllTotalPageView
        Me.AllTotalPageGrid.Name = "AllTotalPageGrid"
        Me.AllTotalPageGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RPCHKTOTAL})
        Me.AllTotalPageGrid.Size = New System.Drawing.Size(763, 296)
        Me.AllTotalPageGrid.TabIndex = 0
        Me.AllTotalPageGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AllTotalPageView})
        '
        'AllTotalPageView
        '
        Me.AllTotalPageView.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.AllTotalPageView.Appearance.FooterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.AllTotalPageView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GCredPrice, Me.GDebtPrice, Me.GArticleDesc, Me.GDocNo, Me.GStrDocDate})
        Me.AllTotalPageView.GridControl = Me.AllTotalPageGrid
        Me.AllTotalPageView.Name = "AllTotalPageView"
        Me.AllTotalPageView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AllTotalPageView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AllTotalPageView.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.AllTotalPageView.OptionsCustomization.AllowGroup = False
        Me.AllTotalPageView.OptionsLayout.Columns.AddNewColumns = False
        Me.AllTotalPageView.OptionsMenu.EnableGroupPanelMenu = False
        Me.AllTotalPageView.OptionsView.ShowGroupPanel = False
        '
        'GCredPrice
        '
        Me.GCredPrice.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GCredPrice.AppearanceCell.Options.UseFont = True
        Me.GCredPrice.AppearanceCell.Options.UseTextOptions = True
        Me.GCredPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GCredPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.GCredPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GCredPrice.Caption = "بستانکار"
        Me.GCredPrice.DisplayFormat.FormatString = "N0"
        Me.GCredPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GCredPrice.FieldName = "CredPrice"
        Me.GCredPrice.Name = "GCredPrice"
        Me.GCredPrice.OptionsColumn.AllowEdit = False
        Me.GCredPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GCredPrice.Visible = True
        Me.GCredPrice.VisibleIndex = 0
        Me.GCredPrice.Width = 102
        '
        'GDebtPrice
        '
        Me.GDebtPrice.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GDebtPrice.AppearanceCell.Options.UseFont = True
        Me.GDebtPrice.AppearanceCell.Options.UseTextOptions = True
        Me.GDebtPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GDebtPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.GDebtPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GDebtPrice.Caption = "بدهکار"
        Me.GDebtPrice.DisplayFormat.FormatString = "N0"
        Me.GDebtPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GDebtPrice.FieldName = "DebtPrice"
        Me.GDebtPrice.Name = "GDebtPrice"
        Me.GDebtPrice.OptionsColumn.AllowEdit = False
        Me.GDebtPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GDebtPrice.Visible = True
        Me.GDebtPrice.VisibleIndex = 1
        Me.GDebtPrice.Width = 103
        '
        'GArticleDesc
        '
        Me.GArticleDesc.AppearanceCell.Options.UseTextOptions = True
        Me.GArticleDesc.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GArticleDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.GArticleDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GArticleDesc.Caption = "شرح سند"
        Me.GArticleDesc.DisplayFormat.FormatString = "N0"
        Me.GArticleDesc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GArticleDesc.FieldName = "ArticleDesc"
        Me.GArticleDesc.Name = "GArticleDesc"
        Me.GArticleDesc.OptionsColumn.AllowEdit = False
        Me.GArticleDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GArticleDesc.Visible = True
        Me.GArticleDesc.VisibleIndex = 2
        Me.GArticleDesc.Width = 264
        '
        'GDocNo
        '
        Me.GDocNo.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GDocNo.AppearanceCell.Options.UseFont = True
        Me.GDocNo.AppearanceCell.Options.UseTextOptions = True
        Me.GDocNo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GDocNo.AppearanceHeader.Options.UseTextOptions = True
        Me.GDocNo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GDocNo.Caption = "شماره سند"
        Me.GDocNo.DisplayFormat.FormatString = "N0"
        Me.GDocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GDocNo.FieldName = "DocNo"
        Me.GDocNo.Name = "GDocNo"
        Me.GDocNo.OptionsColumn.AllowEdit = False
        Me.GDocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GDocNo.Visible = True
        Me.GDocNo.VisibleIndex = 3
        Me.GDocNo.Width = 63
        '
        'GStrDocDate
        '
        Me.GStrDocDate.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GStrDocDate.AppearanceCell.Options.UseFont = True
        Me.GStrDocDate.AppearanceCell.Options.UseTextOptions = True
        Me.GStrDocDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GStrDocDate.AppearanceHeader.Options.UseTextOptions = True
        Me.GStrDocDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GStrDocDate.Caption = "تاریخ"
        Me.GStrDocDate.FieldName = "StrDocDate"
        Me.GStrDocDate.Name = "GStrDocDate"
        Me.GStrDocDate.OptionsColumn.AllowEdit = False
        Me.GStrDocDate.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GStrDocDate.Visible = True
        Me.GStrDocDate.VisibleIndex = 4
        Me.GStrDocDate.Width = 71
        '
        'RPCHKTOTAL
        '
        Me.RPCHKTOTAL.AutoHeight = False
        Me.RPCHKTOTAL.Name = "RPCHKTOTAL"
        Me.RPCHKTOTAL.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RPCHKTOTAL.NullText = "0"
        Me.RPCHKTOTAL.ValueChecked = CType(1, Byte)
        Me.RPCHKTOTAL.ValueGrayed = CType(0, Byte)
        Me.RPCHKTOTAL.ValueUnchecked = CType(0, Byte)
        '
        'BookNav
        '
        Me.BookNav.AddNewItem = Nothing
        Me.BookNav.AutoSize = False
        Me.BookNav.BindingSource = Me.BookSource
        Me.BookNav.CountItem = Me.BindingNavigatorCountItem
        Me.BookNav.DeleteItem = Nothing
        Me.BookNav.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BookNav.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.BookNav.Location = New System.Drawing.Point(3, 313)
        Me.BookNav.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BookNav.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BookNav.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BookNav.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BookNav.Name = "BookNav"
        Me.BookNav.PositionItem = Me.BindingNavigatorPositionItem
        Me.BookNav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BookNav.Size = New System.Drawing.Size(763, 22)
        Me.BookNav.TabIndex = 1
        Me.BookNav.Text = "BindingNavigator1"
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.cmdChapF)
        Me.GroupBox1.Controls.Add(Me.cmdChap)
        Me.GroupBox1.Controls.Add(Me.cmdShowDoc)
        Me.GroupBox1.Controls.Add(Me.SumCredRemain)
        Me.GroupBox1.Controls.Add(Me.txtrs)
        Me.GroupBox1.Controls.Add(Me.SumCredPrice)
        Me.GroupBox1.Controls.Add(Me.SumDebtPrice)
        Me.GroupBox1.Controls.Add(Me.SumDebtRemain)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(0, 338)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(769, 84)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "جمع"
        '
        'cmdChapF
        '
        Me.cmdChapF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChapF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChapF.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChapF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChapF.Image = CType(resources.GetObject("cmdChapF.Image"), System.Drawing.Image)
        Me.cmdChapF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdChapF.Location = New System.Drawing.Point(143, 46)
        Me.cmdChapF.Name = "cmdChapF"
        Me.cmdChapF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChapF.Size = New System.Drawing.Size(121, 33)
        Me.cmdChapF.TabIndex = 7
        Me.cmdChapF.Text = "چاپ با شرایط"
        Me.cmdChapF.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdChapF.UseVisualStyleBackColor = False
        '
        'cmdChap
        '
        Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Image = CType(resources.GetObject("cmdChap.Image"), System.Drawing.Image)
        Me.cmdChap.Location = New System.Drawing.Point(16, 45)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(121, 33)
        Me.cmdChap.TabIndex = 6
        Me.cmdChap.Text = "چاپ کلی"
        Me.cmdChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdChap.UseVisualStyleBackColor = False
        '
        'cmdShowDoc
        '
        Me.cmdShowDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdShowDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowDoc.Image = CType(resources.GetObject("cmdShowDoc.Image"), System.Drawing.Image)
        Me.cmdShowDoc.Location = New System.Drawing.Point(642, 44)
        Me.cmdShowDoc.Name = "cmdShowDoc"
        Me.cmdShowDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowDoc.Size = New System.Drawing.Size(121, 33)
        Me.cmdShowDoc.TabIndex = 5
        Me.cmdShowDoc.Text = "مشاهده سند"
        Me.cmdShowDoc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdShowDoc.UseVisualStyleBackColor = False
        '
        'SumCredRemain
        '
        Me.SumCredRemain.AcceptsReturn = True
        Me.SumCredRemain.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredRemain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredRemain.Enabled = False
        Me.SumCredRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumCredRemain.ForeColor = System.Drawing.Color.Blue
        Me.SumCredRemain.Location = New System.Drawing.Point(16, 13)
        Me.SumCredRemain.MaxLength = 0
        Me.SumCredRemain.Name = "SumCredRemain"
        Me.SumCredRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredRemain.Size = New System.Drawing.Size(128, 21)
        Me.SumCredRemain.TabIndex = 3
        Me.SumCredRemain.TabStop = False
        Me.SumCredRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtrs
        '
        Me.txtrs.AcceptsReturn = True
        Me.txtrs.BackColor = System.Drawing.SystemColors.Window
        Me.txtrs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrs.Enabled = False
        Me.txtrs.ForeColor = System.Drawing.Color.Black
        Me.txtrs.Location = New System.Drawing.Point(25, 16)
        Me.txtrs.MaxLength = 0
        Me.txtrs.Name = "txtrs"
        Me.txtrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrs.Size = New System.Drawing.Size(19, 14)
        Me.txtrs.TabIndex = 4
        Me.txtrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.Enabled = False
        Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPrice.Location = New System.Drawing.Point(284, 13)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(128, 21)
        Me.SumCredPrice.TabIndex = 1
        Me.SumCredPrice.TabStop = False
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.Enabled = False
        Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPrice.Location = New System.Drawing.Point(418, 13)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtPrice.TabIndex = 0
        Me.SumDebtPrice.TabStop = False
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtRemain
        '
        Me.SumDebtRemain.AcceptsReturn = True
        Me.SumDebtRemain.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtRemain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtRemain.Enabled = False
        Me.SumDebtRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumDebtRemain.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtRemain.Location = New System.Drawing.Point(150, 13)
        Me.SumDebtRemain.MaxLength = 0
        Me.SumDebtRemain.Name = "SumDebtRemain"
        Me.SumDebtRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtRemain.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtRemain.TabIndex = 2
        Me.SumDebtRemain.TabStop = False
        Me.SumDebtRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmAccObservView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 592)
        Me.Controls.Add(Me.C1DockingTab2)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(75, 102)
        Me.Name = "frmAccObservView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "دفاتر حسابها"
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.ToAsstant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromAsstant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab2.ResumeLayout(False)
        Me.AstTab.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.AllTotalPageGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AllTotalPageView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPCHKTOTAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BookNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BookNav.ResumeLayout(False)
        Me.BookNav.PerformLayout()
        CType(Me.BookSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
