Partial Class frmAccOverView
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccOverView))
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdFieldRet = New System.Windows.Forms.Button()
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
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdResetDef = New System.Windows.Forms.Button()
        Me.ChkFirstDoc = New System.Windows.Forms.CheckBox()
        Me.LblGFTot = New System.Windows.Forms.Label()
        Me.ChkSodZian = New System.Windows.Forms.CheckBox()
        Me.ChkEndDoc = New System.Windows.Forms.CheckBox()
        Me.BtnTotalChap = New System.Windows.Forms.Button()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.BtnTotalChapF = New System.Windows.Forms.Button()
        Me.SumCredRemainTotal = New System.Windows.Forms.TextBox()
        Me.SumDebtRemainTotal = New System.Windows.Forms.TextBox()
        Me.txtrstotal = New System.Windows.Forms.TextBox()
        Me.BtnTotalBook = New System.Windows.Forms.Button()
        Me.SumDebtPriceTotal = New System.Windows.Forms.TextBox()
        Me.SumCredPriceTotal = New System.Windows.Forms.TextBox()
        Me.ssdoctype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.reportTree = New System.Windows.Forms.TreeView()
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock()
        Me.C1DockingTab2 = New C1.Win.C1Command.C1DockingTab()
        Me.TotalTab = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LblLoadDataKol = New System.Windows.Forms.Label()
        Me.TotalGrid = New DevExpress.XtraGrid.GridControl()
        Me.TotalView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TRS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TRemainCred = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TRemainDebt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TCredPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TDebtPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TAccDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TSel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RPCHKTOTAL = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.AstTab = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblLoadDataAst = New System.Windows.Forms.Label()
        Me.AstGrid = New DevExpress.XtraGrid.GridControl()
        Me.AstView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ARS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ARemainCred = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ARemainDebt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ACredPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ADebtPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AAccDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ASel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RPCHKAST = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnASTChapF = New System.Windows.Forms.Button()
        Me.SumCredRemainAst = New System.Windows.Forms.TextBox()
        Me.BtnAstBook = New System.Windows.Forms.Button()
        Me.BtnAstChap = New System.Windows.Forms.Button()
        Me.txtrsast = New System.Windows.Forms.TextBox()
        Me.SumCredPriceAst = New System.Windows.Forms.TextBox()
        Me.SumDebtPriceAst = New System.Windows.Forms.TextBox()
        Me.SumDebtRemainAst = New System.Windows.Forms.TextBox()
        Me.DetailTab = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LblLoadDataDet = New System.Windows.Forms.Label()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.Detailview = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DRS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DRemainCred = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DRemainDebt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DCredPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DDebtPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DAccDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DSel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RPCHKDET = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnDETChapF = New System.Windows.Forms.Button()
        Me.SumCredRemainDetail = New System.Windows.Forms.TextBox()
        Me.BtnDetailChap = New System.Windows.Forms.Button()
        Me.BtnDetailBook = New System.Windows.Forms.Button()
        Me.txtrsdetail = New System.Windows.Forms.TextBox()
        Me.SumDebtPriceDetail = New System.Windows.Forms.TextBox()
        Me.SumCredPriceDetail = New System.Windows.Forms.TextBox()
        Me.SumDebtRemainDetail = New System.Windows.Forms.TextBox()
        Me.CostTab = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LblLoadDataCost = New System.Windows.Forms.Label()
        Me.CostGrid = New DevExpress.XtraGrid.GridControl()
        Me.CostView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RPCHKCOST = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtnCSTChapF = New System.Windows.Forms.Button()
        Me.SumCredRemainCost = New System.Windows.Forms.TextBox()
        Me.BtnCostChap = New System.Windows.Forms.Button()
        Me.BtnCostBook = New System.Windows.Forms.Button()
        Me.txtrsdcost = New System.Windows.Forms.TextBox()
        Me.SumDebtPriceCost = New System.Windows.Forms.TextBox()
        Me.SumCredPriceCost = New System.Windows.Forms.TextBox()
        Me.SumDebtRemainCost = New System.Windows.Forms.TextBox()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.ToAsstant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromAsstant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSFrame2.SuspendLayout()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab2.SuspendLayout()
        Me.TotalTab.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TotalGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPCHKTOTAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AstTab.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.AstGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AstView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPCHKAST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.DetailTab.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Detailview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPCHKDET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.CostTab.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.CostGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPCHKCOST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit2.NullText = "0"
        Me.RepositoryItemCheckEdit2.ValueChecked = CType(1, Byte)
        Me.RepositoryItemCheckEdit2.ValueGrayed = CType(0, Byte)
        Me.RepositoryItemCheckEdit2.ValueUnchecked = CType(0, Byte)
        '
        'cmdFieldRet
        '
        Me.cmdFieldRet.AutoSize = True
        Me.cmdFieldRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFieldRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFieldRet.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.cmdFieldRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFieldRet.Image = CType(resources.GetObject("cmdFieldRet.Image"), System.Drawing.Image)
        Me.cmdFieldRet.Location = New System.Drawing.Point(689, 147)
        Me.cmdFieldRet.Name = "cmdFieldRet"
        Me.cmdFieldRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFieldRet.Size = New System.Drawing.Size(79, 22)
        Me.cmdFieldRet.TabIndex = 17
        Me.cmdFieldRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.cmdFieldRet, "بازیابی")
        Me.cmdFieldRet.UseVisualStyleBackColor = False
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
        Me.C1DockingTab1.Size = New System.Drawing.Size(771, 201)
        Me.C1DockingTab1.TabIndex = 18
        Me.C1DockingTab1.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fixed
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.VisualStudio2003
        Me.C1DockingTab1.TextDirection = C1.Win.C1Command.TabTextDirectionEnum.Horizontal
        Me.ToolTip1.SetToolTip(Me.C1DockingTab1, "فیلتر کردن پارامترها")
        Me.C1DockingTab1.UIStrings.Content = New String() {"DockingTabCloseTooltip:بستن", "DockingTabScrollPrevTooltip:چپ", "DockingTabScrollNextTooltip:راست", "DockingTabPinTooltip:مخفی"}
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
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
        Me.FilterPanel.Size = New System.Drawing.Size(771, 197)
        Me.FilterPanel.TabIndex = 0
        Me.FilterPanel.Text = "فیلتر"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Tan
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
        Me.TableLayoutPanel1.Controls.Add(Me.cmdExit, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdFieldRet, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdResetDef, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ChkFirstDoc, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblGFTot, 0, 1)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(771, 176)
        Me.TableLayoutPanel1.TabIndex = 53
        '
        'Opcode
        '
        Me.Opcode.BackColor = System.Drawing.Color.Ivory
        Me.Opcode.DisplayMember = "DocDesc"
        Me.Opcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Opcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Opcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Opcode.Location = New System.Drawing.Point(434, 111)
        Me.Opcode.Name = "Opcode"
        Me.Opcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opcode.Size = New System.Drawing.Size(79, 22)
        Me.Opcode.TabIndex = 14
        Me.Opcode.ValueMember = "OpCode"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(689, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(79, 36)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = ": کدسیستم "
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(179, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(79, 36)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = ": نوع اسناد"
        '
        'FromCost
        '
        Me.FromCost.AcceptsReturn = True
        Me.FromCost.BackColor = System.Drawing.Color.Ivory
        Me.FromCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FromCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FromCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FromCost.Location = New System.Drawing.Point(264, 75)
        Me.FromCost.MaxLength = 6
        Me.FromCost.Name = "FromCost"
        Me.FromCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromCost.Size = New System.Drawing.Size(79, 21)
        Me.FromCost.TabIndex = 11
        Me.FromCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(349, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(79, 36)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = ": تا تاريخ "
        '
        '_ssdoctype_0
        '
        Me._ssdoctype_0.BackColor = System.Drawing.Color.Transparent
        Me._ssdoctype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_0.Checked = True
        Me._ssdoctype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_0.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_0, CType(0, Short))
        Me._ssdoctype_0.Location = New System.Drawing.Point(94, 3)
        Me._ssdoctype_0.Name = "_ssdoctype_0"
        Me._ssdoctype_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_0.Size = New System.Drawing.Size(79, 17)
        Me._ssdoctype_0.TabIndex = 3
        Me._ssdoctype_0.TabStop = True
        Me._ssdoctype_0.Text = "همه اسناد"
        Me._ssdoctype_0.UseVisualStyleBackColor = False
        '
        '_ssdoctype_1
        '
        Me._ssdoctype_1.BackColor = System.Drawing.Color.Transparent
        Me._ssdoctype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_1, CType(1, Short))
        Me._ssdoctype_1.Location = New System.Drawing.Point(9, 3)
        Me._ssdoctype_1.Name = "_ssdoctype_1"
        Me._ssdoctype_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_1.Size = New System.Drawing.Size(79, 17)
        Me._ssdoctype_1.TabIndex = 4
        Me._ssdoctype_1.Text = "اسناد دائم"
        Me._ssdoctype_1.UseVisualStyleBackColor = False
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.BackColor = System.Drawing.Color.Ivory
        Me.EDocDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EDocDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EDocDate.Location = New System.Drawing.Point(264, 3)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDocDate.Size = New System.Drawing.Size(79, 21)
        Me.EDocDate.TabIndex = 2
        Me.EDocDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblGFCost
        '
        Me.LblGFCost.BackColor = System.Drawing.Color.Transparent
        Me.LblGFCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGFCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGFCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGFCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFCost.Location = New System.Drawing.Point(349, 72)
        Me.LblGFCost.Name = "LblGFCost"
        Me.LblGFCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFCost.Size = New System.Drawing.Size(79, 36)
        Me.LblGFCost.TabIndex = 51
        Me.LblGFCost.Text = ": حساب مرکز فعالیت از"
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.BackColor = System.Drawing.Color.Ivory
        Me.SDocDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SDocDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SDocDate.Location = New System.Drawing.Point(434, 3)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDocDate.Size = New System.Drawing.Size(79, 21)
        Me.SDocDate.TabIndex = 1
        Me.SDocDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(519, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(79, 36)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = ": از تاريخ "
        '
        'ToDetail
        '
        Me.ToDetail.AcceptsReturn = True
        Me.ToDetail.BackColor = System.Drawing.Color.Ivory
        Me.ToDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ToDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToDetail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToDetail.Location = New System.Drawing.Point(434, 75)
        Me.ToDetail.MaxLength = 9
        Me.ToDetail.Name = "ToDetail"
        Me.ToDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToDetail.Size = New System.Drawing.Size(79, 21)
        Me.ToDetail.TabIndex = 10
        Me.ToDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FromDetail
        '
        Me.FromDetail.AcceptsReturn = True
        Me.FromDetail.BackColor = System.Drawing.Color.Ivory
        Me.FromDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FromDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FromDetail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FromDetail.Location = New System.Drawing.Point(604, 75)
        Me.FromDetail.MaxLength = 6
        Me.FromDetail.Name = "FromDetail"
        Me.FromDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromDetail.Size = New System.Drawing.Size(79, 21)
        Me.FromDetail.TabIndex = 9
        Me.FromDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToAsstant
        '
        Me.ToAsstant.BackColor = System.Drawing.Color.Ivory
        Me.ToAsstant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToAsstant.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Custom
        Me.ToAsstant.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ToAsstant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.ToAsstant.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ToAsstant.Location = New System.Drawing.Point(94, 39)
        Me.ToAsstant.Name = "ToAsstant"
        Me.ToAsstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToAsstant.Size = New System.Drawing.Size(79, 30)
        Me.ToAsstant.TabIndex = 8
        Me.ToAsstant.Tag = Nothing
        Me.ToAsstant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToAsstant.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.ToAsstant.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'ToTotal
        '
        Me.ToTotal.BackColor = System.Drawing.Color.Ivory
        Me.ToTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToTotal.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Custom
        Me.ToTotal.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ToTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.ToTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ToTotal.Location = New System.Drawing.Point(434, 39)
        Me.ToTotal.Name = "ToTotal"
        Me.ToTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToTotal.Size = New System.Drawing.Size(79, 30)
        Me.ToTotal.TabIndex = 6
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
        Me.LblGFDet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGFDet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFDet.Location = New System.Drawing.Point(689, 72)
        Me.LblGFDet.Name = "LblGFDet"
        Me.LblGFDet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFDet.Size = New System.Drawing.Size(79, 36)
        Me.LblGFDet.TabIndex = 41
        Me.LblGFDet.Text = ": حساب تفصیل از"
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.Color.Ivory
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(604, 3)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(79, 21)
        Me.FinancYear.TabIndex = 0
        Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(689, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(79, 36)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = ": سال مالي "
        '
        'FromTotal
        '
        Me.FromTotal.BackColor = System.Drawing.Color.Ivory
        Me.FromTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromTotal.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Custom
        Me.FromTotal.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.FromTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.FromTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.FromTotal.Location = New System.Drawing.Point(604, 39)
        Me.FromTotal.Name = "FromTotal"
        Me.FromTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromTotal.Size = New System.Drawing.Size(79, 30)
        Me.FromTotal.TabIndex = 5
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
        Me.LblGTTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGTTot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTTot.Location = New System.Drawing.Point(519, 36)
        Me.LblGTTot.Name = "LblGTTot"
        Me.LblGTTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTTot.Size = New System.Drawing.Size(79, 36)
        Me.LblGTTot.TabIndex = 44
        Me.LblGTTot.Text = ": حساب کل تا"
        '
        'FromAsstant
        '
        Me.FromAsstant.BackColor = System.Drawing.Color.Ivory
        Me.FromAsstant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromAsstant.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.Custom
        Me.FromAsstant.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.NullText Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.FromAsstant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.FromAsstant.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.FromAsstant.Location = New System.Drawing.Point(264, 39)
        Me.FromAsstant.Name = "FromAsstant"
        Me.FromAsstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromAsstant.Size = New System.Drawing.Size(79, 30)
        Me.FromAsstant.TabIndex = 7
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
        Me.LblGFAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGFAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFAst.Location = New System.Drawing.Point(349, 36)
        Me.LblGFAst.Name = "LblGFAst"
        Me.LblGFAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFAst.Size = New System.Drawing.Size(79, 36)
        Me.LblGFAst.TabIndex = 39
        Me.LblGFAst.Text = ": حساب معین از"
        '
        'LblGTDet
        '
        Me.LblGTDet.BackColor = System.Drawing.Color.Transparent
        Me.LblGTDet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTDet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGTDet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTDet.Location = New System.Drawing.Point(519, 72)
        Me.LblGTDet.Name = "LblGTDet"
        Me.LblGTDet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTDet.Size = New System.Drawing.Size(79, 36)
        Me.LblGTDet.TabIndex = 40
        Me.LblGTDet.Text = ": حساب تفصیل تا"
        '
        'ToCost
        '
        Me.ToCost.AcceptsReturn = True
        Me.ToCost.BackColor = System.Drawing.Color.Ivory
        Me.ToCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ToCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToCost.Location = New System.Drawing.Point(94, 75)
        Me.ToCost.MaxLength = 9
        Me.ToCost.Name = "ToCost"
        Me.ToCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToCost.Size = New System.Drawing.Size(79, 21)
        Me.ToCost.TabIndex = 12
        Me.ToCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailDesc
        '
        Me.DetailDesc.AcceptsReturn = True
        Me.DetailDesc.BackColor = System.Drawing.Color.Ivory
        Me.DetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailDesc.Location = New System.Drawing.Point(264, 111)
        Me.DetailDesc.MaxLength = 20
        Me.DetailDesc.Name = "DetailDesc"
        Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc.Size = New System.Drawing.Size(79, 21)
        Me.DetailDesc.TabIndex = 15
        Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(349, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(79, 36)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = ": شرح تفصیل"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(519, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(79, 36)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = ":  کدعملیات"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(179, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(79, 36)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = ": شرح سند"
        '
        'ArticleDesc
        '
        Me.ArticleDesc.AcceptsReturn = True
        Me.ArticleDesc.BackColor = System.Drawing.Color.Ivory
        Me.ArticleDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArticleDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArticleDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArticleDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ArticleDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArticleDesc.Location = New System.Drawing.Point(94, 111)
        Me.ArticleDesc.MaxLength = 20
        Me.ArticleDesc.Name = "ArticleDesc"
        Me.ArticleDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArticleDesc.Size = New System.Drawing.Size(79, 21)
        Me.ArticleDesc.TabIndex = 16
        Me.ArticleDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SystemID
        '
        Me.SystemID.BackColor = System.Drawing.Color.Ivory
        Me.SystemID.DisplayMember = "SysDesc"
        Me.SystemID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SystemID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SystemID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SystemID.Location = New System.Drawing.Point(604, 111)
        Me.SystemID.Name = "SystemID"
        Me.SystemID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SystemID.Size = New System.Drawing.Size(79, 22)
        Me.SystemID.TabIndex = 13
        Me.SystemID.ValueMember = "SysCode"
        '
        'LblGTCost
        '
        Me.LblGTCost.BackColor = System.Drawing.Color.Transparent
        Me.LblGTCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGTCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTCost.Location = New System.Drawing.Point(179, 72)
        Me.LblGTCost.Name = "LblGTCost"
        Me.LblGTCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTCost.Size = New System.Drawing.Size(79, 36)
        Me.LblGTCost.TabIndex = 50
        Me.LblGTCost.Text = ": حساب مرکز فعالیت تا"
        '
        'LblGTAst
        '
        Me.LblGTAst.BackColor = System.Drawing.Color.Transparent
        Me.LblGTAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGTAst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGTAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGTAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGTAst.Location = New System.Drawing.Point(179, 36)
        Me.LblGTAst.Name = "LblGTAst"
        Me.LblGTAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGTAst.Size = New System.Drawing.Size(79, 36)
        Me.LblGTAst.TabIndex = 38
        Me.LblGTAst.Text = ": حساب معین تا"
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
        Me.cmdExit.Location = New System.Drawing.Point(9, 147)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(79, 22)
        Me.cmdExit.TabIndex = 18
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج ")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdResetDef
        '
        Me.CmdResetDef.AutoSize = True
        Me.CmdResetDef.BackColor = System.Drawing.SystemColors.Control
        Me.CmdResetDef.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdResetDef.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.CmdResetDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdResetDef.Image = CType(resources.GetObject("CmdResetDef.Image"), System.Drawing.Image)
        Me.CmdResetDef.Location = New System.Drawing.Point(604, 147)
        Me.CmdResetDef.Name = "CmdResetDef"
        Me.CmdResetDef.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdResetDef.Size = New System.Drawing.Size(79, 22)
        Me.CmdResetDef.TabIndex = 57
        Me.CmdResetDef.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdResetDef, "شرایط اولیه")
        Me.CmdResetDef.UseVisualStyleBackColor = False
        '
        'ChkFirstDoc
        '
        Me.ChkFirstDoc.BackColor = System.Drawing.Color.Transparent
        Me.ChkFirstDoc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFirstDoc.Checked = True
        Me.ChkFirstDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFirstDoc.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkFirstDoc.Location = New System.Drawing.Point(7, 39)
        Me.ChkFirstDoc.Name = "ChkFirstDoc"
        Me.ChkFirstDoc.Size = New System.Drawing.Size(81, 19)
        Me.ChkFirstDoc.TabIndex = 58
        Me.ChkFirstDoc.TabStop = False
        Me.ChkFirstDoc.Text = "افتتاحیه"
        Me.ChkFirstDoc.UseVisualStyleBackColor = False
        '
        'LblGFTot
        '
        Me.LblGFTot.BackColor = System.Drawing.Color.Transparent
        Me.LblGFTot.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblGFTot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGFTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblGFTot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblGFTot.Location = New System.Drawing.Point(689, 36)
        Me.LblGFTot.Name = "LblGFTot"
        Me.LblGFTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblGFTot.Size = New System.Drawing.Size(79, 36)
        Me.LblGFTot.TabIndex = 45
        Me.LblGFTot.Text = ": حساب کل از "
        '
        'ChkSodZian
        '
        Me.ChkSodZian.BackColor = System.Drawing.Color.Transparent
        Me.ChkSodZian.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSodZian.Checked = True
        Me.ChkSodZian.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSodZian.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkSodZian.Location = New System.Drawing.Point(7, 111)
        Me.ChkSodZian.Name = "ChkSodZian"
        Me.ChkSodZian.Size = New System.Drawing.Size(81, 17)
        Me.ChkSodZian.TabIndex = 59
        Me.ChkSodZian.TabStop = False
        Me.ChkSodZian.Text = "سودوزیان"
        Me.ChkSodZian.UseVisualStyleBackColor = False
        '
        'ChkEndDoc
        '
        Me.ChkEndDoc.BackColor = System.Drawing.Color.Transparent
        Me.ChkEndDoc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkEndDoc.Checked = True
        Me.ChkEndDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEndDoc.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkEndDoc.Location = New System.Drawing.Point(7, 75)
        Me.ChkEndDoc.Name = "ChkEndDoc"
        Me.ChkEndDoc.Size = New System.Drawing.Size(81, 19)
        Me.ChkEndDoc.TabIndex = 60
        Me.ChkEndDoc.TabStop = False
        Me.ChkEndDoc.Text = "اختتامیه"
        Me.ChkEndDoc.UseVisualStyleBackColor = False
        '
        'BtnTotalChap
        '
        Me.BtnTotalChap.BackColor = System.Drawing.SystemColors.Control
        Me.BtnTotalChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnTotalChap.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnTotalChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnTotalChap.Image = CType(resources.GetObject("BtnTotalChap.Image"), System.Drawing.Image)
        Me.BtnTotalChap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTotalChap.Location = New System.Drawing.Point(12, 43)
        Me.BtnTotalChap.Name = "BtnTotalChap"
        Me.BtnTotalChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnTotalChap.Size = New System.Drawing.Size(90, 33)
        Me.BtnTotalChap.TabIndex = 4
        Me.BtnTotalChap.Text = "چاپ کلی"
        Me.BtnTotalChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnTotalChap.UseVisualStyleBackColor = False
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.BtnTotalChapF)
        Me.SSFrame2.Controls.Add(Me.SumCredRemainTotal)
        Me.SSFrame2.Controls.Add(Me.SumDebtRemainTotal)
        Me.SSFrame2.Controls.Add(Me.BtnTotalChap)
        Me.SSFrame2.Controls.Add(Me.txtrstotal)
        Me.SSFrame2.Controls.Add(Me.BtnTotalBook)
        Me.SSFrame2.Controls.Add(Me.SumDebtPriceTotal)
        Me.SSFrame2.Controls.Add(Me.SumCredPriceTotal)
        Me.SSFrame2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SSFrame2.ForeColor = System.Drawing.Color.Red
        Me.SSFrame2.Location = New System.Drawing.Point(0, 224)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SSFrame2.Size = New System.Drawing.Size(769, 84)
        Me.SSFrame2.TabIndex = 2
        Me.SSFrame2.TabStop = False
        Me.SSFrame2.Text = "جمع"
        '
        'BtnTotalChapF
        '
        Me.BtnTotalChapF.BackColor = System.Drawing.SystemColors.Control
        Me.BtnTotalChapF.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnTotalChapF.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnTotalChapF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnTotalChapF.Image = CType(resources.GetObject("BtnTotalChapF.Image"), System.Drawing.Image)
        Me.BtnTotalChapF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTotalChapF.Location = New System.Drawing.Point(108, 43)
        Me.BtnTotalChapF.Name = "BtnTotalChapF"
        Me.BtnTotalChapF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnTotalChapF.Size = New System.Drawing.Size(90, 33)
        Me.BtnTotalChapF.TabIndex = 46
        Me.BtnTotalChapF.Text = "چاپ با شرایط"
        Me.BtnTotalChapF.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnTotalChapF.UseVisualStyleBackColor = False
        '
        'SumCredRemainTotal
        '
        Me.SumCredRemainTotal.AcceptsReturn = True
        Me.SumCredRemainTotal.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredRemainTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredRemainTotal.Enabled = False
        Me.SumCredRemainTotal.ForeColor = System.Drawing.Color.Blue
        Me.SumCredRemainTotal.Location = New System.Drawing.Point(12, 13)
        Me.SumCredRemainTotal.MaxLength = 0
        Me.SumCredRemainTotal.Name = "SumCredRemainTotal"
        Me.SumCredRemainTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredRemainTotal.Size = New System.Drawing.Size(128, 21)
        Me.SumCredRemainTotal.TabIndex = 19
        Me.SumCredRemainTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtRemainTotal
        '
        Me.SumDebtRemainTotal.AcceptsReturn = True
        Me.SumDebtRemainTotal.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtRemainTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtRemainTotal.Enabled = False
        Me.SumDebtRemainTotal.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtRemainTotal.Location = New System.Drawing.Point(146, 13)
        Me.SumDebtRemainTotal.MaxLength = 0
        Me.SumDebtRemainTotal.Name = "SumDebtRemainTotal"
        Me.SumDebtRemainTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtRemainTotal.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtRemainTotal.TabIndex = 2
        Me.SumDebtRemainTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtrstotal
        '
        Me.txtrstotal.AcceptsReturn = True
        Me.txtrstotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtrstotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtrstotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrstotal.Enabled = False
        Me.txtrstotal.ForeColor = System.Drawing.Color.Black
        Me.txtrstotal.Location = New System.Drawing.Point(25, 16)
        Me.txtrstotal.MaxLength = 0
        Me.txtrstotal.Name = "txtrstotal"
        Me.txtrstotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrstotal.Size = New System.Drawing.Size(19, 14)
        Me.txtrstotal.TabIndex = 18
        Me.txtrstotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnTotalBook
        '
        Me.BtnTotalBook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTotalBook.BackColor = System.Drawing.SystemColors.Control
        Me.BtnTotalBook.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnTotalBook.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnTotalBook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnTotalBook.Image = CType(resources.GetObject("BtnTotalBook.Image"), System.Drawing.Image)
        Me.BtnTotalBook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTotalBook.Location = New System.Drawing.Point(668, 42)
        Me.BtnTotalBook.Name = "BtnTotalBook"
        Me.BtnTotalBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnTotalBook.Size = New System.Drawing.Size(90, 33)
        Me.BtnTotalBook.TabIndex = 2
        Me.BtnTotalBook.Text = "دفتر كل"
        Me.BtnTotalBook.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnTotalBook.UseVisualStyleBackColor = False
        '
        'SumDebtPriceTotal
        '
        Me.SumDebtPriceTotal.AcceptsReturn = True
        Me.SumDebtPriceTotal.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPriceTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPriceTotal.Enabled = False
        Me.SumDebtPriceTotal.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPriceTotal.Location = New System.Drawing.Point(414, 13)
        Me.SumDebtPriceTotal.MaxLength = 0
        Me.SumDebtPriceTotal.Name = "SumDebtPriceTotal"
        Me.SumDebtPriceTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPriceTotal.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtPriceTotal.TabIndex = 45
        Me.SumDebtPriceTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPriceTotal
        '
        Me.SumCredPriceTotal.AcceptsReturn = True
        Me.SumCredPriceTotal.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPriceTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPriceTotal.Enabled = False
        Me.SumCredPriceTotal.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPriceTotal.Location = New System.Drawing.Point(280, 13)
        Me.SumCredPriceTotal.MaxLength = 0
        Me.SumCredPriceTotal.Name = "SumCredPriceTotal"
        Me.SumCredPriceTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPriceTotal.Size = New System.Drawing.Size(128, 21)
        Me.SumCredPriceTotal.TabIndex = 1
        Me.SumCredPriceTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ssdoctype
        '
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
        Me.C1CommandDock1.BackColor = System.Drawing.SystemColors.Control
        Me.C1CommandDock1.Controls.Add(Me.C1DockingTab1)
        Me.C1CommandDock1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1CommandDock1.Id = 1
        Me.C1CommandDock1.Location = New System.Drawing.Point(0, 0)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.Size = New System.Drawing.Size(771, 201)
        '
        'C1DockingTab2
        '
        Me.C1DockingTab2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1DockingTab2.Controls.Add(Me.TotalTab)
        Me.C1DockingTab2.Controls.Add(Me.AstTab)
        Me.C1DockingTab2.Controls.Add(Me.DetailTab)
        Me.C1DockingTab2.Controls.Add(Me.CostTab)
        Me.C1DockingTab2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1DockingTab2.Location = New System.Drawing.Point(0, 201)
        Me.C1DockingTab2.Name = "C1DockingTab2"
        Me.C1DockingTab2.Size = New System.Drawing.Size(771, 334)
        Me.C1DockingTab2.TabIndex = 7
        Me.C1DockingTab2.TabLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1DockingTab2.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fixed
        Me.C1DockingTab2.TabsSpacing = 0
        '
        'TotalTab
        '
        Me.TotalTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalTab.CaptionText = "کل"
        Me.TotalTab.Controls.Add(Me.GroupBox4)
        Me.TotalTab.Controls.Add(Me.SSFrame2)
        Me.TotalTab.Location = New System.Drawing.Point(1, 25)
        Me.TotalTab.Name = "TotalTab"
        Me.TotalTab.Size = New System.Drawing.Size(769, 308)
        Me.TotalTab.TabIndex = 46
        Me.TotalTab.Text = "کل"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LblLoadDataKol)
        Me.GroupBox4.Controls.Add(Me.TotalGrid)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(769, 224)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'LblLoadDataKol
        '
        Me.LblLoadDataKol.AutoSize = True
        Me.LblLoadDataKol.BackColor = System.Drawing.Color.MistyRose
        Me.LblLoadDataKol.Location = New System.Drawing.Point(360, 130)
        Me.LblLoadDataKol.Name = "LblLoadDataKol"
        Me.LblLoadDataKol.Size = New System.Drawing.Size(135, 13)
        Me.LblLoadDataKol.TabIndex = 3
        Me.LblLoadDataKol.Text = "در حال بازیابی اطلاعات..."
        Me.LblLoadDataKol.Visible = False
        '
        'TotalGrid
        '
        Me.TotalGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TotalGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TotalGrid.Location = New System.Drawing.Point(3, 17)
        Me.TotalGrid.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.TotalGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TotalGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.TotalGrid.MainView = Me.TotalView
        Me.TotalGrid.Name = "TotalGrid"
        Me.TotalGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RPCHKTOTAL})
        Me.TotalGrid.Size = New System.Drawing.Size(763, 204)
        Me.TotalGrid.TabIndex = 2
        Me.TotalGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TotalView})
        '
        'TotalView
        '
        Me.TotalView.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.TotalView.Appearance.FooterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TotalView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TRS, Me.TRemainCred, Me.TRemainDebt, Me.TCredPrice, Me.TDebtPrice, Me.TAccDesc, Me.TAccCode, Me.TSel})
        Me.TotalView.GridControl = Me.TotalGrid
        Me.TotalView.Name = "TotalView"
        Me.TotalView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.TotalView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.TotalView.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.TotalView.OptionsCustomization.AllowGroup = False
        Me.TotalView.OptionsLayout.Columns.AddNewColumns = False
        Me.TotalView.OptionsMenu.EnableGroupPanelMenu = False
        Me.TotalView.OptionsView.ShowGroupPanel = False
        '
        'TRS
        '
        Me.TRS.AppearanceCell.Options.UseTextOptions = True
        Me.TRS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TRS.AppearanceHeader.Options.UseTextOptions = True
        Me.TRS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TRS.Caption = "ماهیت"
        Me.TRS.FieldName = "RS"
        Me.TRS.Name = "TRS"
        Me.TRS.OptionsColumn.AllowEdit = False
        Me.TRS.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.TRS.Visible = True
        Me.TRS.VisibleIndex = 0
        Me.TRS.Width = 40
        '
        'TRemainCred
        '
        Me.TRemainCred.AppearanceCell.Options.UseTextOptions = True
        Me.TRemainCred.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TRemainCred.AppearanceHeader.Options.UseTextOptions = True
        Me.TRemainCred.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TRemainCred.Caption = "مانده بستانکار"
        Me.TRemainCred.DisplayFormat.FormatString = "N0"
        Me.TRemainCred.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TRemainCred.FieldName = "RemainCred"
        Me.TRemainCred.Name = "TRemainCred"
        Me.TRemainCred.OptionsColumn.AllowEdit = False
        Me.TRemainCred.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.TRemainCred.Visible = True
        Me.TRemainCred.VisibleIndex = 1
        Me.TRemainCred.Width = 80
        '
        'TRemainDebt
        '
        Me.TRemainDebt.AppearanceCell.Options.UseTextOptions = True
        Me.TRemainDebt.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TRemainDebt.AppearanceHeader.Options.UseTextOptions = True
        Me.TRemainDebt.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TRemainDebt.Caption = "مانده بدهکار"
        Me.TRemainDebt.DisplayFormat.FormatString = "N0"
        Me.TRemainDebt.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TRemainDebt.FieldName = "RemainDebt"
        Me.TRemainDebt.Name = "TRemainDebt"
        Me.TRemainDebt.OptionsColumn.AllowEdit = False
        Me.TRemainDebt.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.TRemainDebt.Visible = True
        Me.TRemainDebt.VisibleIndex = 2
        Me.TRemainDebt.Width = 80
        '
        'TCredPrice
        '
        Me.TCredPrice.AppearanceCell.Options.UseTextOptions = True
        Me.TCredPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TCredPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.TCredPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TCredPrice.Caption = "گردش بستانکار"
        Me.TCredPrice.DisplayFormat.FormatString = "N0"
        Me.TCredPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TCredPrice.FieldName = "CredPrice"
        Me.TCredPrice.Name = "TCredPrice"
        Me.TCredPrice.OptionsColumn.AllowEdit = False
        Me.TCredPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.TCredPrice.Visible = True
        Me.TCredPrice.VisibleIndex = 3
        Me.TCredPrice.Width = 80
        '
        'TDebtPrice
        '
        Me.TDebtPrice.AppearanceCell.Options.UseTextOptions = True
        Me.TDebtPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TDebtPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.TDebtPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TDebtPrice.Caption = "گردش بدهکار"
        Me.TDebtPrice.DisplayFormat.FormatString = "N0"
        Me.TDebtPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TDebtPrice.FieldName = "DebtPrice"
        Me.TDebtPrice.Name = "TDebtPrice"
        Me.TDebtPrice.OptionsColumn.AllowEdit = False
        Me.TDebtPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.TDebtPrice.Visible = True
        Me.TDebtPrice.VisibleIndex = 4
        Me.TDebtPrice.Width = 80
        '
        'TAccDesc
        '
        Me.TAccDesc.AppearanceCell.Options.UseTextOptions = True
        Me.TAccDesc.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TAccDesc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.TAccDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.TAccDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TAccDesc.Caption = "شرح حساب"
        Me.TAccDesc.FieldName = "AccDesc"
        Me.TAccDesc.Name = "TAccDesc"
        Me.TAccDesc.OptionsColumn.AllowEdit = False
        Me.TAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.TAccDesc.Visible = True
        Me.TAccDesc.VisibleIndex = 5
        Me.TAccDesc.Width = 300
        '
        'TAccCode
        '
        Me.TAccCode.AppearanceCell.Options.UseTextOptions = True
        Me.TAccCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TAccCode.AppearanceHeader.Options.UseTextOptions = True
        Me.TAccCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TAccCode.Caption = "کدحساب"
        Me.TAccCode.FieldName = "AccCode"
        Me.TAccCode.Name = "TAccCode"
        Me.TAccCode.OptionsColumn.AllowEdit = False
        Me.TAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.TAccCode.Visible = True
        Me.TAccCode.VisibleIndex = 6
        Me.TAccCode.Width = 60
        '
        'TSel
        '
        Me.TSel.AppearanceCell.Options.UseTextOptions = True
        Me.TSel.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TSel.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.TSel.AppearanceHeader.Options.UseFont = True
        Me.TSel.AppearanceHeader.Options.UseTextOptions = True
        Me.TSel.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TSel.Caption = "انتخاب"
        Me.TSel.ColumnEdit = Me.RPCHKTOTAL
        Me.TSel.FieldName = "Sel"
        Me.TSel.Name = "TSel"
        Me.TSel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.TSel.Visible = True
        Me.TSel.VisibleIndex = 7
        Me.TSel.Width = 25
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
        'AstTab
        '
        Me.AstTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AstTab.CaptionText = "معین"
        Me.AstTab.Controls.Add(Me.GroupBox3)
        Me.AstTab.Controls.Add(Me.GroupBox1)
        Me.AstTab.Location = New System.Drawing.Point(1, 25)
        Me.AstTab.Name = "AstTab"
        Me.AstTab.Size = New System.Drawing.Size(769, 308)
        Me.AstTab.TabIndex = 1
        Me.AstTab.Text = "معین"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblLoadDataAst)
        Me.GroupBox3.Controls.Add(Me.AstGrid)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(769, 224)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        '
        'LblLoadDataAst
        '
        Me.LblLoadDataAst.AutoSize = True
        Me.LblLoadDataAst.BackColor = System.Drawing.Color.MistyRose
        Me.LblLoadDataAst.Location = New System.Drawing.Point(360, 130)
        Me.LblLoadDataAst.Name = "LblLoadDataAst"
        Me.LblLoadDataAst.Size = New System.Drawing.Size(135, 13)
        Me.LblLoadDataAst.TabIndex = 4
        Me.LblLoadDataAst.Text = "در حال بازیابی اطلاعات..."
        Me.LblLoadDataAst.Visible = False
        '
        'AstGrid
        '
        Me.AstGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AstGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstGrid.Location = New System.Drawing.Point(3, 17)
        Me.AstGrid.LookAndFeel.SkinName = "Caramel"
        Me.AstGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.AstGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.AstGrid.MainView = Me.AstView
        Me.AstGrid.Name = "AstGrid"
        Me.AstGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RPCHKAST})
        Me.AstGrid.Size = New System.Drawing.Size(763, 204)
        Me.AstGrid.TabIndex = 3
        Me.AstGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AstView})
        '
        'AstView
        '
        Me.AstView.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.AstView.Appearance.FooterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.AstView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ARS, Me.ARemainCred, Me.ARemainDebt, Me.ACredPrice, Me.ADebtPrice, Me.AAccDesc, Me.AAccCode, Me.ASel})
        Me.AstView.GridControl = Me.AstGrid
        Me.AstView.Name = "AstView"
        Me.AstView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AstView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AstView.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.AstView.OptionsCustomization.AllowGroup = False
        Me.AstView.OptionsLayout.Columns.AddNewColumns = False
        Me.AstView.OptionsMenu.EnableGroupPanelMenu = False
        Me.AstView.OptionsView.ShowGroupPanel = False
        '
        'ARS
        '
        Me.ARS.AppearanceCell.Options.UseTextOptions = True
        Me.ARS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ARS.AppearanceHeader.Options.UseTextOptions = True
        Me.ARS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ARS.Caption = "ماهیت"
        Me.ARS.FieldName = "RS"
        Me.ARS.Name = "ARS"
        Me.ARS.OptionsColumn.AllowEdit = False
        Me.ARS.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ARS.Visible = True
        Me.ARS.VisibleIndex = 0
        Me.ARS.Width = 40
        '
        'ARemainCred
        '
        Me.ARemainCred.AppearanceCell.Options.UseTextOptions = True
        Me.ARemainCred.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ARemainCred.AppearanceHeader.Options.UseTextOptions = True
        Me.ARemainCred.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ARemainCred.Caption = "مانده بستانکار"
        Me.ARemainCred.DisplayFormat.FormatString = "N0"
        Me.ARemainCred.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ARemainCred.FieldName = "RemainCred"
        Me.ARemainCred.Name = "ARemainCred"
        Me.ARemainCred.OptionsColumn.AllowEdit = False
        Me.ARemainCred.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ARemainCred.Visible = True
        Me.ARemainCred.VisibleIndex = 1
        Me.ARemainCred.Width = 80
        '
        'ARemainDebt
        '
        Me.ARemainDebt.AppearanceCell.Options.UseTextOptions = True
        Me.ARemainDebt.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ARemainDebt.AppearanceHeader.Options.UseTextOptions = True
        Me.ARemainDebt.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ARemainDebt.Caption = "مانده بدهکار"
        Me.ARemainDebt.DisplayFormat.FormatString = "N0"
        Me.ARemainDebt.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ARemainDebt.FieldName = "RemainDebt"
        Me.ARemainDebt.Name = "ARemainDebt"
        Me.ARemainDebt.OptionsColumn.AllowEdit = False
        Me.ARemainDebt.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ARemainDebt.Visible = True
        Me.ARemainDebt.VisibleIndex = 2
        Me.ARemainDebt.Width = 80
        '
        'ACredPrice
        '
        Me.ACredPrice.AppearanceCell.Options.UseTextOptions = True
        Me.ACredPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ACredPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.ACredPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ACredPrice.Caption = "گردش بستانکار"
        Me.ACredPrice.DisplayFormat.FormatString = "N0"
        Me.ACredPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ACredPrice.FieldName = "CredPrice"
        Me.ACredPrice.Name = "ACredPrice"
        Me.ACredPrice.OptionsColumn.AllowEdit = False
        Me.ACredPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ACredPrice.Visible = True
        Me.ACredPrice.VisibleIndex = 3
        Me.ACredPrice.Width = 80
        '
        'ADebtPrice
        '
        Me.ADebtPrice.AppearanceCell.Options.UseTextOptions = True
        Me.ADebtPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ADebtPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.ADebtPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ADebtPrice.Caption = "گردش بدهکار"
        Me.ADebtPrice.DisplayFormat.FormatString = "N0"
        Me.ADebtPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ADebtPrice.FieldName = "DebtPrice"
        Me.ADebtPrice.Name = "ADebtPrice"
        Me.ADebtPrice.OptionsColumn.AllowEdit = False
        Me.ADebtPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ADebtPrice.Visible = True
        Me.ADebtPrice.VisibleIndex = 4
        Me.ADebtPrice.Width = 80
        '
        'AAccDesc
        '
        Me.AAccDesc.AppearanceCell.Options.UseTextOptions = True
        Me.AAccDesc.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.AAccDesc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.AAccDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.AAccDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.AAccDesc.Caption = "شرح حساب"
        Me.AAccDesc.FieldName = "AccDesc"
        Me.AAccDesc.Name = "AAccDesc"
        Me.AAccDesc.OptionsColumn.AllowEdit = False
        Me.AAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.AAccDesc.Visible = True
        Me.AAccDesc.VisibleIndex = 5
        Me.AAccDesc.Width = 300
        '
        'AAccCode
        '
        Me.AAccCode.AppearanceCell.Options.UseTextOptions = True
        Me.AAccCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.AAccCode.AppearanceHeader.Options.UseTextOptions = True
        Me.AAccCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.AAccCode.Caption = "کدحساب"
        Me.AAccCode.FieldName = "AccCode"
        Me.AAccCode.Name = "AAccCode"
        Me.AAccCode.OptionsColumn.AllowEdit = False
        Me.AAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.AAccCode.Visible = True
        Me.AAccCode.VisibleIndex = 6
        Me.AAccCode.Width = 60
        '
        'ASel
        '
        Me.ASel.AppearanceCell.Options.UseTextOptions = True
        Me.ASel.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ASel.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.ASel.AppearanceHeader.Options.UseFont = True
        Me.ASel.AppearanceHeader.Options.UseTextOptions = True
        Me.ASel.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ASel.Caption = "انتخاب"
        Me.ASel.ColumnEdit = Me.RPCHKAST
        Me.ASel.FieldName = "Sel"
        Me.ASel.Name = "ASel"
        Me.ASel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.ASel.Visible = True
        Me.ASel.VisibleIndex = 7
        Me.ASel.Width = 25
        '
        'RPCHKAST
        '
        Me.RPCHKAST.AutoHeight = False
        Me.RPCHKAST.Name = "RPCHKAST"
        Me.RPCHKAST.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RPCHKAST.NullText = "0"
        Me.RPCHKAST.ValueChecked = CType(1, Byte)
        Me.RPCHKAST.ValueGrayed = CType(0, Byte)
        Me.RPCHKAST.ValueUnchecked = CType(0, Byte)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.BtnASTChapF)
        Me.GroupBox1.Controls.Add(Me.SumCredRemainAst)
        Me.GroupBox1.Controls.Add(Me.BtnAstBook)
        Me.GroupBox1.Controls.Add(Me.BtnAstChap)
        Me.GroupBox1.Controls.Add(Me.txtrsast)
        Me.GroupBox1.Controls.Add(Me.SumCredPriceAst)
        Me.GroupBox1.Controls.Add(Me.SumDebtPriceAst)
        Me.GroupBox1.Controls.Add(Me.SumDebtRemainAst)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(0, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(769, 84)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "جمع"
        '
        'BtnASTChapF
        '
        Me.BtnASTChapF.BackColor = System.Drawing.SystemColors.Control
        Me.BtnASTChapF.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnASTChapF.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnASTChapF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnASTChapF.Image = CType(resources.GetObject("BtnASTChapF.Image"), System.Drawing.Image)
        Me.BtnASTChapF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnASTChapF.Location = New System.Drawing.Point(108, 43)
        Me.BtnASTChapF.Name = "BtnASTChapF"
        Me.BtnASTChapF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnASTChapF.Size = New System.Drawing.Size(90, 33)
        Me.BtnASTChapF.TabIndex = 48
        Me.BtnASTChapF.Text = "چاپ با شرایط"
        Me.BtnASTChapF.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnASTChapF.UseVisualStyleBackColor = False
        '
        'SumCredRemainAst
        '
        Me.SumCredRemainAst.AcceptsReturn = True
        Me.SumCredRemainAst.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredRemainAst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredRemainAst.Enabled = False
        Me.SumCredRemainAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumCredRemainAst.ForeColor = System.Drawing.Color.Blue
        Me.SumCredRemainAst.Location = New System.Drawing.Point(16, 13)
        Me.SumCredRemainAst.MaxLength = 0
        Me.SumCredRemainAst.Name = "SumCredRemainAst"
        Me.SumCredRemainAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredRemainAst.Size = New System.Drawing.Size(128, 21)
        Me.SumCredRemainAst.TabIndex = 11
        Me.SumCredRemainAst.TabStop = False
        Me.SumCredRemainAst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnAstBook
        '
        Me.BtnAstBook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAstBook.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAstBook.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnAstBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnAstBook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnAstBook.Image = CType(resources.GetObject("BtnAstBook.Image"), System.Drawing.Image)
        Me.BtnAstBook.Location = New System.Drawing.Point(668, 42)
        Me.BtnAstBook.Name = "BtnAstBook"
        Me.BtnAstBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnAstBook.Size = New System.Drawing.Size(90, 33)
        Me.BtnAstBook.TabIndex = 10
        Me.BtnAstBook.TabStop = False
        Me.BtnAstBook.Text = "دفترمعين"
        Me.BtnAstBook.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnAstBook.UseVisualStyleBackColor = False
        '
        'BtnAstChap
        '
        Me.BtnAstChap.BackColor = System.Drawing.SystemColors.Control
        Me.BtnAstChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnAstChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnAstChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnAstChap.Image = CType(resources.GetObject("BtnAstChap.Image"), System.Drawing.Image)
        Me.BtnAstChap.Location = New System.Drawing.Point(12, 43)
        Me.BtnAstChap.Name = "BtnAstChap"
        Me.BtnAstChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnAstChap.Size = New System.Drawing.Size(90, 33)
        Me.BtnAstChap.TabIndex = 9
        Me.BtnAstChap.TabStop = False
        Me.BtnAstChap.Text = "چاپ کلی"
        Me.BtnAstChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnAstChap.UseVisualStyleBackColor = False
        '
        'txtrsast
        '
        Me.txtrsast.AcceptsReturn = True
        Me.txtrsast.BackColor = System.Drawing.SystemColors.Window
        Me.txtrsast.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtrsast.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrsast.Enabled = False
        Me.txtrsast.ForeColor = System.Drawing.Color.Black
        Me.txtrsast.Location = New System.Drawing.Point(25, 16)
        Me.txtrsast.MaxLength = 0
        Me.txtrsast.Name = "txtrsast"
        Me.txtrsast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrsast.Size = New System.Drawing.Size(19, 14)
        Me.txtrsast.TabIndex = 2
        Me.txtrsast.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPriceAst
        '
        Me.SumCredPriceAst.AcceptsReturn = True
        Me.SumCredPriceAst.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPriceAst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPriceAst.Enabled = False
        Me.SumCredPriceAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumCredPriceAst.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPriceAst.Location = New System.Drawing.Point(284, 13)
        Me.SumCredPriceAst.MaxLength = 0
        Me.SumCredPriceAst.Name = "SumCredPriceAst"
        Me.SumCredPriceAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPriceAst.Size = New System.Drawing.Size(128, 21)
        Me.SumCredPriceAst.TabIndex = 1
        Me.SumCredPriceAst.TabStop = False
        Me.SumCredPriceAst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPriceAst
        '
        Me.SumDebtPriceAst.AcceptsReturn = True
        Me.SumDebtPriceAst.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPriceAst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPriceAst.Enabled = False
        Me.SumDebtPriceAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumDebtPriceAst.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPriceAst.Location = New System.Drawing.Point(418, 13)
        Me.SumDebtPriceAst.MaxLength = 0
        Me.SumDebtPriceAst.Name = "SumDebtPriceAst"
        Me.SumDebtPriceAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPriceAst.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtPriceAst.TabIndex = 47
        Me.SumDebtPriceAst.TabStop = False
        Me.SumDebtPriceAst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtRemainAst
        '
        Me.SumDebtRemainAst.AcceptsReturn = True
        Me.SumDebtRemainAst.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtRemainAst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtRemainAst.Enabled = False
        Me.SumDebtRemainAst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SumDebtRemainAst.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtRemainAst.Location = New System.Drawing.Point(150, 13)
        Me.SumDebtRemainAst.MaxLength = 0
        Me.SumDebtRemainAst.Name = "SumDebtRemainAst"
        Me.SumDebtRemainAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtRemainAst.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtRemainAst.TabIndex = 3
        Me.SumDebtRemainAst.TabStop = False
        Me.SumDebtRemainAst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailTab
        '
        Me.DetailTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailTab.Controls.Add(Me.GroupBox5)
        Me.DetailTab.Controls.Add(Me.GroupBox2)
        Me.DetailTab.Location = New System.Drawing.Point(1, 25)
        Me.DetailTab.Name = "DetailTab"
        Me.DetailTab.Size = New System.Drawing.Size(769, 308)
        Me.DetailTab.TabIndex = 2
        Me.DetailTab.Text = "تفصیل"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblLoadDataDet)
        Me.GroupBox5.Controls.Add(Me.DetailGrid)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(769, 224)
        Me.GroupBox5.TabIndex = 29
        Me.GroupBox5.TabStop = False
        '
        'LblLoadDataDet
        '
        Me.LblLoadDataDet.AutoSize = True
        Me.LblLoadDataDet.BackColor = System.Drawing.Color.MistyRose
        Me.LblLoadDataDet.Location = New System.Drawing.Point(360, 130)
        Me.LblLoadDataDet.Name = "LblLoadDataDet"
        Me.LblLoadDataDet.Size = New System.Drawing.Size(135, 13)
        Me.LblLoadDataDet.TabIndex = 28
        Me.LblLoadDataDet.Text = "در حال بازیابی اطلاعات..."
        Me.LblLoadDataDet.Visible = False
        '
        'DetailGrid
        '
        Me.DetailGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailGrid.Location = New System.Drawing.Point(3, 17)
        Me.DetailGrid.LookAndFeel.SkinName = "Caramel"
        Me.DetailGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.DetailGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.DetailGrid.MainView = Me.Detailview
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RPCHKDET})
        Me.DetailGrid.Size = New System.Drawing.Size(763, 204)
        Me.DetailGrid.TabIndex = 27
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Detailview})
        '
        'Detailview
        '
        Me.Detailview.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.Detailview.Appearance.FooterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Detailview.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.DRS, Me.DRemainCred, Me.DRemainDebt, Me.DCredPrice, Me.DDebtPrice, Me.DAccDesc, Me.DAccCode, Me.DSel})
        Me.Detailview.GridControl = Me.DetailGrid
        Me.Detailview.Name = "Detailview"
        Me.Detailview.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.Detailview.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.Detailview.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.Detailview.OptionsCustomization.AllowGroup = False
        Me.Detailview.OptionsLayout.Columns.AddNewColumns = False
        Me.Detailview.OptionsMenu.EnableGroupPanelMenu = False
        Me.Detailview.OptionsView.ShowGroupPanel = False
        '
        'DRS
        '
        Me.DRS.AppearanceCell.Options.UseTextOptions = True
        Me.DRS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DRS.AppearanceHeader.Options.UseTextOptions = True
        Me.DRS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DRS.Caption = "ماهیت"
        Me.DRS.FieldName = "RS"
        Me.DRS.Name = "DRS"
        Me.DRS.OptionsColumn.AllowEdit = False
        Me.DRS.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DRS.Visible = True
        Me.DRS.VisibleIndex = 0
        Me.DRS.Width = 40
        '
        'DRemainCred
        '
        Me.DRemainCred.AppearanceCell.Options.UseTextOptions = True
        Me.DRemainCred.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DRemainCred.AppearanceHeader.Options.UseTextOptions = True
        Me.DRemainCred.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DRemainCred.Caption = "مانده بستانکار"
        Me.DRemainCred.DisplayFormat.FormatString = "N0"
        Me.DRemainCred.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DRemainCred.FieldName = "RemainCred"
        Me.DRemainCred.Name = "DRemainCred"
        Me.DRemainCred.OptionsColumn.AllowEdit = False
        Me.DRemainCred.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.DRemainCred.Visible = True
        Me.DRemainCred.VisibleIndex = 1
        Me.DRemainCred.Width = 80
        '
        'DRemainDebt
        '
        Me.DRemainDebt.AppearanceCell.Options.UseTextOptions = True
        Me.DRemainDebt.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DRemainDebt.AppearanceHeader.Options.UseTextOptions = True
        Me.DRemainDebt.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DRemainDebt.Caption = "مانده بدهکار"
        Me.DRemainDebt.DisplayFormat.FormatString = "N0"
        Me.DRemainDebt.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DRemainDebt.FieldName = "RemainDebt"
        Me.DRemainDebt.Name = "DRemainDebt"
        Me.DRemainDebt.OptionsColumn.AllowEdit = False
        Me.DRemainDebt.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.DRemainDebt.Visible = True
        Me.DRemainDebt.VisibleIndex = 2
        Me.DRemainDebt.Width = 80
        '
        'DCredPrice
        '
        Me.DCredPrice.AppearanceCell.Options.UseTextOptions = True
        Me.DCredPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DCredPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.DCredPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DCredPrice.Caption = "گردش بستانکار"
        Me.DCredPrice.DisplayFormat.FormatString = "N0"
        Me.DCredPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DCredPrice.FieldName = "CredPrice"
        Me.DCredPrice.Name = "DCredPrice"
        Me.DCredPrice.OptionsColumn.AllowEdit = False
        Me.DCredPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.DCredPrice.Visible = True
        Me.DCredPrice.VisibleIndex = 3
        Me.DCredPrice.Width = 80
        '
        'DDebtPrice
        '
        Me.DDebtPrice.AppearanceCell.Options.UseTextOptions = True
        Me.DDebtPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DDebtPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.DDebtPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DDebtPrice.Caption = "گردش بدهکار"
        Me.DDebtPrice.DisplayFormat.FormatString = "N0"
        Me.DDebtPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DDebtPrice.FieldName = "DebtPrice"
        Me.DDebtPrice.Name = "DDebtPrice"
        Me.DDebtPrice.OptionsColumn.AllowEdit = False
        Me.DDebtPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.DDebtPrice.Visible = True
        Me.DDebtPrice.VisibleIndex = 4
        Me.DDebtPrice.Width = 80
        '
        'DAccDesc
        '
        Me.DAccDesc.AppearanceCell.Options.UseTextOptions = True
        Me.DAccDesc.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DAccDesc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.DAccDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.DAccDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DAccDesc.Caption = "شرح حساب"
        Me.DAccDesc.FieldName = "AccDesc"
        Me.DAccDesc.Name = "DAccDesc"
        Me.DAccDesc.OptionsColumn.AllowEdit = False
        Me.DAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DAccDesc.Visible = True
        Me.DAccDesc.VisibleIndex = 5
        Me.DAccDesc.Width = 300
        '
        'DAccCode
        '
        Me.DAccCode.AppearanceCell.Options.UseTextOptions = True
        Me.DAccCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DAccCode.AppearanceHeader.Options.UseTextOptions = True
        Me.DAccCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DAccCode.Caption = "کدحساب"
        Me.DAccCode.FieldName = "AccCode"
        Me.DAccCode.Name = "DAccCode"
        Me.DAccCode.OptionsColumn.AllowEdit = False
        Me.DAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DAccCode.Visible = True
        Me.DAccCode.VisibleIndex = 6
        Me.DAccCode.Width = 60
        '
        'DSel
        '
        Me.DSel.AppearanceCell.Options.UseTextOptions = True
        Me.DSel.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DSel.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.DSel.AppearanceHeader.Options.UseFont = True
        Me.DSel.AppearanceHeader.Options.UseTextOptions = True
        Me.DSel.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DSel.Caption = "انتخاب"
        Me.DSel.ColumnEdit = Me.RPCHKDET
        Me.DSel.FieldName = "Sel"
        Me.DSel.Name = "DSel"
        Me.DSel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.DSel.Visible = True
        Me.DSel.VisibleIndex = 7
        Me.DSel.Width = 25
        '
        'RPCHKDET
        '
        Me.RPCHKDET.AutoHeight = False
        Me.RPCHKDET.Name = "RPCHKDET"
        Me.RPCHKDET.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RPCHKDET.NullText = "0"
        Me.RPCHKDET.ValueChecked = CType(1, Byte)
        Me.RPCHKDET.ValueGrayed = CType(0, Byte)
        Me.RPCHKDET.ValueUnchecked = CType(0, Byte)
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.BtnDETChapF)
        Me.GroupBox2.Controls.Add(Me.SumCredRemainDetail)
        Me.GroupBox2.Controls.Add(Me.BtnDetailChap)
        Me.GroupBox2.Controls.Add(Me.BtnDetailBook)
        Me.GroupBox2.Controls.Add(Me.txtrsdetail)
        Me.GroupBox2.Controls.Add(Me.SumDebtPriceDetail)
        Me.GroupBox2.Controls.Add(Me.SumCredPriceDetail)
        Me.GroupBox2.Controls.Add(Me.SumDebtRemainDetail)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(0, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(769, 84)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "جمع"
        '
        'BtnDETChapF
        '
        Me.BtnDETChapF.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDETChapF.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnDETChapF.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDETChapF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDETChapF.Image = CType(resources.GetObject("BtnDETChapF.Image"), System.Drawing.Image)
        Me.BtnDETChapF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDETChapF.Location = New System.Drawing.Point(113, 41)
        Me.BtnDETChapF.Name = "BtnDETChapF"
        Me.BtnDETChapF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnDETChapF.Size = New System.Drawing.Size(90, 33)
        Me.BtnDETChapF.TabIndex = 49
        Me.BtnDETChapF.Text = "چاپ با شرایط"
        Me.BtnDETChapF.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnDETChapF.UseVisualStyleBackColor = False
        '
        'SumCredRemainDetail
        '
        Me.SumCredRemainDetail.AcceptsReturn = True
        Me.SumCredRemainDetail.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredRemainDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredRemainDetail.Enabled = False
        Me.SumCredRemainDetail.ForeColor = System.Drawing.Color.Blue
        Me.SumCredRemainDetail.Location = New System.Drawing.Point(12, 13)
        Me.SumCredRemainDetail.MaxLength = 0
        Me.SumCredRemainDetail.Name = "SumCredRemainDetail"
        Me.SumCredRemainDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredRemainDetail.Size = New System.Drawing.Size(128, 21)
        Me.SumCredRemainDetail.TabIndex = 30
        Me.SumCredRemainDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnDetailChap
        '
        Me.BtnDetailChap.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDetailChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnDetailChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDetailChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDetailChap.Image = CType(resources.GetObject("BtnDetailChap.Image"), System.Drawing.Image)
        Me.BtnDetailChap.Location = New System.Drawing.Point(12, 41)
        Me.BtnDetailChap.Name = "BtnDetailChap"
        Me.BtnDetailChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnDetailChap.Size = New System.Drawing.Size(95, 33)
        Me.BtnDetailChap.TabIndex = 29
        Me.BtnDetailChap.Text = "چاپ کلی"
        Me.BtnDetailChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnDetailChap.UseVisualStyleBackColor = False
        '
        'BtnDetailBook
        '
        Me.BtnDetailBook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDetailBook.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDetailBook.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnDetailBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnDetailBook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDetailBook.Image = CType(resources.GetObject("BtnDetailBook.Image"), System.Drawing.Image)
        Me.BtnDetailBook.Location = New System.Drawing.Point(663, 41)
        Me.BtnDetailBook.Name = "BtnDetailBook"
        Me.BtnDetailBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnDetailBook.Size = New System.Drawing.Size(95, 33)
        Me.BtnDetailBook.TabIndex = 28
        Me.BtnDetailBook.Text = "دفتر تفصيل"
        Me.BtnDetailBook.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnDetailBook.UseVisualStyleBackColor = False
        '
        'txtrsdetail
        '
        Me.txtrsdetail.AcceptsReturn = True
        Me.txtrsdetail.BackColor = System.Drawing.SystemColors.Window
        Me.txtrsdetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtrsdetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrsdetail.Enabled = False
        Me.txtrsdetail.ForeColor = System.Drawing.Color.Black
        Me.txtrsdetail.Location = New System.Drawing.Point(25, 16)
        Me.txtrsdetail.MaxLength = 0
        Me.txtrsdetail.Name = "txtrsdetail"
        Me.txtrsdetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrsdetail.Size = New System.Drawing.Size(19, 14)
        Me.txtrsdetail.TabIndex = 16
        Me.txtrsdetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPriceDetail
        '
        Me.SumDebtPriceDetail.AcceptsReturn = True
        Me.SumDebtPriceDetail.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPriceDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPriceDetail.Enabled = False
        Me.SumDebtPriceDetail.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPriceDetail.Location = New System.Drawing.Point(414, 13)
        Me.SumDebtPriceDetail.MaxLength = 0
        Me.SumDebtPriceDetail.Name = "SumDebtPriceDetail"
        Me.SumDebtPriceDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPriceDetail.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtPriceDetail.TabIndex = 12
        Me.SumDebtPriceDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPriceDetail
        '
        Me.SumCredPriceDetail.AcceptsReturn = True
        Me.SumCredPriceDetail.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPriceDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPriceDetail.Enabled = False
        Me.SumCredPriceDetail.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPriceDetail.Location = New System.Drawing.Point(280, 13)
        Me.SumCredPriceDetail.MaxLength = 0
        Me.SumCredPriceDetail.Name = "SumCredPriceDetail"
        Me.SumCredPriceDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPriceDetail.Size = New System.Drawing.Size(128, 21)
        Me.SumCredPriceDetail.TabIndex = 11
        Me.SumCredPriceDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtRemainDetail
        '
        Me.SumDebtRemainDetail.AcceptsReturn = True
        Me.SumDebtRemainDetail.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtRemainDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtRemainDetail.Enabled = False
        Me.SumDebtRemainDetail.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtRemainDetail.Location = New System.Drawing.Point(146, 13)
        Me.SumDebtRemainDetail.MaxLength = 0
        Me.SumDebtRemainDetail.Name = "SumDebtRemainDetail"
        Me.SumDebtRemainDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtRemainDetail.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtRemainDetail.TabIndex = 17
        Me.SumDebtRemainDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CostTab
        '
        Me.CostTab.Controls.Add(Me.GroupBox7)
        Me.CostTab.Controls.Add(Me.GroupBox6)
        Me.CostTab.Location = New System.Drawing.Point(1, 25)
        Me.CostTab.Name = "CostTab"
        Me.CostTab.Size = New System.Drawing.Size(769, 308)
        Me.CostTab.TabIndex = 47
        Me.CostTab.Text = "مرکز فعالیت"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LblLoadDataCost)
        Me.GroupBox7.Controls.Add(Me.CostGrid)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox7.Size = New System.Drawing.Size(769, 224)
        Me.GroupBox7.TabIndex = 30
        Me.GroupBox7.TabStop = False
        '
        'LblLoadDataCost
        '
        Me.LblLoadDataCost.AutoSize = True
        Me.LblLoadDataCost.BackColor = System.Drawing.Color.MistyRose
        Me.LblLoadDataCost.Location = New System.Drawing.Point(360, 130)
        Me.LblLoadDataCost.Name = "LblLoadDataCost"
        Me.LblLoadDataCost.Size = New System.Drawing.Size(135, 13)
        Me.LblLoadDataCost.TabIndex = 28
        Me.LblLoadDataCost.Text = "در حال بازیابی اطلاعات..."
        Me.LblLoadDataCost.Visible = False
        '
        'CostGrid
        '
        Me.CostGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CostGrid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CostGrid.Location = New System.Drawing.Point(3, 17)
        Me.CostGrid.LookAndFeel.SkinName = "Caramel"
        Me.CostGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.CostGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.CostGrid.MainView = Me.CostView
        Me.CostGrid.Name = "CostGrid"
        Me.CostGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RPCHKCOST})
        Me.CostGrid.Size = New System.Drawing.Size(763, 204)
        Me.CostGrid.TabIndex = 27
        Me.CostGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CostView})
        '
        'CostView
        '
        Me.CostView.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.CostView.Appearance.FooterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CostView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8})
        Me.CostView.GridControl = Me.CostGrid
        Me.CostView.Name = "CostView"
        Me.CostView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.CostView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.CostView.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.CostView.OptionsCustomization.AllowGroup = False
        Me.CostView.OptionsLayout.Columns.AddNewColumns = False
        Me.CostView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CostView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn1.Caption = "ماهیت"
        Me.GridColumn1.FieldName = "RS"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 40
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn2.Caption = "مانده بستانکار"
        Me.GridColumn2.DisplayFormat.FormatString = "N0"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "RemainCred"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 80
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn3.Caption = "مانده بدهکار"
        Me.GridColumn3.DisplayFormat.FormatString = "N0"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "RemainDebt"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 80
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.Caption = "گردش بستانکار"
        Me.GridColumn4.DisplayFormat.FormatString = "N0"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "CredPrice"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 80
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn5.Caption = "گردش بدهکار"
        Me.GridColumn5.DisplayFormat.FormatString = "N0"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "DebtPrice"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 80
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.Caption = "شرح حساب"
        Me.GridColumn6.FieldName = "AccDesc"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 300
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn7.Caption = "کدحساب"
        Me.GridColumn7.FieldName = "AccCode"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 60
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn8.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.GridColumn8.AppearanceHeader.Options.UseFont = True
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn8.Caption = "انتخاب"
        Me.GridColumn8.ColumnEdit = Me.RPCHKCOST
        Me.GridColumn8.FieldName = "Sel"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        Me.GridColumn8.Width = 25
        '
        'RPCHKCOST
        '
        Me.RPCHKCOST.AutoHeight = False
        Me.RPCHKCOST.Name = "RPCHKCOST"
        Me.RPCHKCOST.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RPCHKCOST.NullText = "0"
        Me.RPCHKCOST.ValueChecked = CType(1, Byte)
        Me.RPCHKCOST.ValueGrayed = CType(0, Byte)
        Me.RPCHKCOST.ValueUnchecked = CType(0, Byte)
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me.BtnCSTChapF)
        Me.GroupBox6.Controls.Add(Me.SumCredRemainCost)
        Me.GroupBox6.Controls.Add(Me.BtnCostChap)
        Me.GroupBox6.Controls.Add(Me.BtnCostBook)
        Me.GroupBox6.Controls.Add(Me.txtrsdcost)
        Me.GroupBox6.Controls.Add(Me.SumDebtPriceCost)
        Me.GroupBox6.Controls.Add(Me.SumCredPriceCost)
        Me.GroupBox6.Controls.Add(Me.SumDebtRemainCost)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox6.ForeColor = System.Drawing.Color.Red
        Me.GroupBox6.Location = New System.Drawing.Point(0, 224)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(769, 84)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "جمع"
        '
        'BtnCSTChapF
        '
        Me.BtnCSTChapF.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCSTChapF.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnCSTChapF.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCSTChapF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCSTChapF.Image = CType(resources.GetObject("BtnCSTChapF.Image"), System.Drawing.Image)
        Me.BtnCSTChapF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCSTChapF.Location = New System.Drawing.Point(113, 41)
        Me.BtnCSTChapF.Name = "BtnCSTChapF"
        Me.BtnCSTChapF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnCSTChapF.Size = New System.Drawing.Size(90, 33)
        Me.BtnCSTChapF.TabIndex = 49
        Me.BtnCSTChapF.Text = "چاپ با شرایط"
        Me.BtnCSTChapF.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnCSTChapF.UseVisualStyleBackColor = False
        '
        'SumCredRemainCost
        '
        Me.SumCredRemainCost.AcceptsReturn = True
        Me.SumCredRemainCost.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredRemainCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredRemainCost.Enabled = False
        Me.SumCredRemainCost.ForeColor = System.Drawing.Color.Blue
        Me.SumCredRemainCost.Location = New System.Drawing.Point(12, 13)
        Me.SumCredRemainCost.MaxLength = 0
        Me.SumCredRemainCost.Name = "SumCredRemainCost"
        Me.SumCredRemainCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredRemainCost.Size = New System.Drawing.Size(128, 21)
        Me.SumCredRemainCost.TabIndex = 30
        Me.SumCredRemainCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnCostChap
        '
        Me.BtnCostChap.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCostChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnCostChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCostChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCostChap.Image = CType(resources.GetObject("BtnCostChap.Image"), System.Drawing.Image)
        Me.BtnCostChap.Location = New System.Drawing.Point(12, 41)
        Me.BtnCostChap.Name = "BtnCostChap"
        Me.BtnCostChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnCostChap.Size = New System.Drawing.Size(95, 33)
        Me.BtnCostChap.TabIndex = 29
        Me.BtnCostChap.Text = "چاپ کلی"
        Me.BtnCostChap.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnCostChap.UseVisualStyleBackColor = False
        '
        'BtnCostBook
        '
        Me.BtnCostBook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCostBook.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCostBook.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnCostBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnCostBook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCostBook.Image = CType(resources.GetObject("BtnCostBook.Image"), System.Drawing.Image)
        Me.BtnCostBook.Location = New System.Drawing.Point(663, 41)
        Me.BtnCostBook.Name = "BtnCostBook"
        Me.BtnCostBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnCostBook.Size = New System.Drawing.Size(95, 33)
        Me.BtnCostBook.TabIndex = 28
        Me.BtnCostBook.Text = "دفتر مرکز فعالیت"
        Me.BtnCostBook.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnCostBook.UseVisualStyleBackColor = False
        '
        'txtrsdcost
        '
        Me.txtrsdcost.AcceptsReturn = True
        Me.txtrsdcost.BackColor = System.Drawing.SystemColors.Window
        Me.txtrsdcost.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtrsdcost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrsdcost.Enabled = False
        Me.txtrsdcost.ForeColor = System.Drawing.Color.Black
        Me.txtrsdcost.Location = New System.Drawing.Point(25, 16)
        Me.txtrsdcost.MaxLength = 0
        Me.txtrsdcost.Name = "txtrsdcost"
        Me.txtrsdcost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtrsdcost.Size = New System.Drawing.Size(19, 14)
        Me.txtrsdcost.TabIndex = 16
        Me.txtrsdcost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPriceCost
        '
        Me.SumDebtPriceCost.AcceptsReturn = True
        Me.SumDebtPriceCost.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPriceCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPriceCost.Enabled = False
        Me.SumDebtPriceCost.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPriceCost.Location = New System.Drawing.Point(414, 13)
        Me.SumDebtPriceCost.MaxLength = 0
        Me.SumDebtPriceCost.Name = "SumDebtPriceCost"
        Me.SumDebtPriceCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPriceCost.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtPriceCost.TabIndex = 12
        Me.SumDebtPriceCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPriceCost
        '
        Me.SumCredPriceCost.AcceptsReturn = True
        Me.SumCredPriceCost.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPriceCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPriceCost.Enabled = False
        Me.SumCredPriceCost.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPriceCost.Location = New System.Drawing.Point(280, 13)
        Me.SumCredPriceCost.MaxLength = 0
        Me.SumCredPriceCost.Name = "SumCredPriceCost"
        Me.SumCredPriceCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPriceCost.Size = New System.Drawing.Size(128, 21)
        Me.SumCredPriceCost.TabIndex = 11
        Me.SumCredPriceCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtRemainCost
        '
        Me.SumDebtRemainCost.AcceptsReturn = True
        Me.SumDebtRemainCost.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtRemainCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtRemainCost.Enabled = False
        Me.SumDebtRemainCost.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtRemainCost.Location = New System.Drawing.Point(146, 13)
        Me.SumDebtRemainCost.MaxLength = 0
        Me.SumDebtRemainCost.Name = "SumDebtRemainCost"
        Me.SumDebtRemainCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtRemainCost.Size = New System.Drawing.Size(128, 21)
        Me.SumDebtRemainCost.TabIndex = 17
        Me.SumDebtRemainCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'printingSystem1
        '
        '
        'frmAccOverView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 535)
        Me.Controls.Add(Me.C1DockingTab2)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "frmAccOverView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "تراز حسابها"
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab2.ResumeLayout(False)
        Me.TotalTab.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TotalGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPCHKTOTAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AstTab.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.AstGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AstView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPCHKAST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.DetailTab.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Detailview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPCHKDET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.CostTab.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.CostGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPCHKCOST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
