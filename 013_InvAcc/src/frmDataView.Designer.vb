Partial Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataView))
        Me.EqLayout = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.clRowId = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clRowId = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clSel = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clSel = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clAutoFlag = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clAutoFlag = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDocStatus = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDocStatus = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDocStatusName = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDocStatusName = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clFinancYear = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.Item1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clTempDocNo = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.Item2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clAlDocNo = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clAlDocNo = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clTotaldocNo = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clTotaldocNo = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clStrDocDate = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clStrDocDate = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDocDate = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDocDate = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clInsertDate = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clInsertDate = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clSystemCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clSystemCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clSysDesc = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clSysDesc = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clUserCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clUserCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clUserName = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clUserName = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clOKUserCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clOKUserCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clOKUserName = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clOKUserName = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDocOpCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDocOpCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clBDocDesc = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clBDocDesc = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDocDesc = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDocDesc = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clTotalAccCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clTotalAccCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clTotalAccDesc = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clTotalAccDesc = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clAstAccCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clAstAccCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clAstAccDesc = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clAstAccDesc = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDetailAccCode2 = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDetailAccCode2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDetailAccDesc2 = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDetailAccDesc2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDetailAccCode = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDetailAccCode = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDetailAccDesc1 = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDetailAccDesc1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDetailAccCode3 = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDetailAccCode3 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDetailAccDesc3 = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDetailAccDesc3 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clArticle = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clArticle = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clDebtPrice = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clDebtPrice = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clCredPrice = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clCredPrice = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clidRow = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clidRow = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.clidAutoDoc = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_clidAutoDoc = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.EqList = New DevExpress.XtraGrid.GridControl()
        Me.EqCard = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.EqGrid = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RowId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Sel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AutoFlag = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DocStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DocStatusName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FinancYear = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TempDocNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AlDocNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TotaldocNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.StrDocDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DocDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.InsertDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SystemCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SysDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UserCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OKUserCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OKUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DocOpCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BDocDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DocDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TotalAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TotalAccDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AstAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AstAccDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccCode2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccDesc2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccDesc1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccCode3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccDesc3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArticleDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DebtPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CredPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.idRow = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.idAutoDoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.Group1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Group2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.CmdExpExcel = New System.Windows.Forms.Button()
        Me.ChkCust = New System.Windows.Forms.CheckBox()
        Me.fgList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me._tab = New System.Windows.Forms.TabControl()
        Me.tabPage1 = New System.Windows.Forms.TabPage()
        Me.RdView = New DevExpress.XtraEditors.RadioGroup()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmdReplace = New DevExpress.XtraEditors.SimpleButton()
        Me.CmbAct = New System.Windows.Forms.ComboBox()
        Me.CmbOtherClause = New System.Windows.Forms.ComboBox()
        Me.LblOtherClause = New System.Windows.Forms.Label()
        Me.txtDocTo = New System.Windows.Forms.TextBox()
        Me.LblDocNoF = New DevExpress.XtraEditors.LabelControl()
        Me.LblDocNoTo = New DevExpress.XtraEditors.LabelControl()
        Me.txtDocF = New System.Windows.Forms.TextBox()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.RadSelDocType = New DevExpress.XtraEditors.RadioGroup()
        Me.Cmdcust = New System.Windows.Forms.Button()
        Me._btnBatch = New System.Windows.Forms.Button()
        Me._btnLoad = New System.Windows.Forms.Button()
        Me._btnSave = New System.Windows.Forms.Button()
        Me.ChkComptFlag = New DevExpress.XtraEditors.CheckEdit()
        Me.pop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuGoodRecdlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        CType(Me.EqLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clRowId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clSel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clAutoFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDocStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDocStatusName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Item1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Item2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clAlDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clTotaldocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clStrDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clInsertDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clSystemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clSysDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clOKUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clOKUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDocOpCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clBDocDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDocDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clTotalAccCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clTotalAccDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clAstAccCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clAstAccDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDetailAccCode2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDetailAccDesc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDetailAccCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDetailAccDesc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDetailAccCode3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDetailAccDesc3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clArticle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clDebtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clCredPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clidRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_clidAutoDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me._tab.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        CType(Me.RdView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkComptFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pop_gcat.SuspendLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EqLayout
        '
        Me.EqLayout.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.EqLayout.CardHorzInterval = 0
        Me.EqLayout.CardMinSize = New System.Drawing.Size(921, 324)
        Me.EqLayout.CardVertInterval = 0
        Me.EqLayout.Columns.AddRange(New DevExpress.XtraGrid.Columns.LayoutViewColumn() {Me.clRowId, Me.clSel, Me.clAutoFlag, Me.clDocStatus, Me.clDocStatusName, Me.clFinancYear, Me.clTempDocNo, Me.clAlDocNo, Me.clTotaldocNo, Me.clStrDocDate, Me.clDocDate, Me.clInsertDate, Me.clSystemCode, Me.clSysDesc, Me.clUserCode, Me.clUserName, Me.clOKUserCode, Me.clOKUserName, Me.clDocOpCode, Me.clBDocDesc, Me.clDocDesc, Me.clTotalAccCode, Me.clTotalAccDesc, Me.clAstAccCode, Me.clAstAccDesc, Me.clDetailAccCode2, Me.clDetailAccDesc2, Me.clDetailAccCode, Me.clDetailAccDesc1, Me.clDetailAccCode3, Me.clDetailAccDesc3, Me.clArticle, Me.clDebtPrice, Me.clCredPrice, Me.clidRow, Me.clidAutoDoc})
        Me.EqLayout.GridControl = Me.EqList
        Me.EqLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_clDocDate, Me.layoutViewField_clSel, Me.layoutViewField_clRowId, Me.layoutViewField_clidAutoDoc, Me.layoutViewField_clidRow, Me.layoutViewField_clInsertDate})
        Me.EqLayout.Name = "EqLayout"
        Me.EqLayout.OptionsItemText.TextToControlDistance = 1
        Me.EqLayout.OptionsView.ShowCardFieldBorders = True
        Me.EqLayout.TemplateCard = Me.LayoutViewCard1
        '
        'clRowId
        '
        Me.clRowId.Caption = "ردیف"
        Me.clRowId.FieldName = "RowId"
        Me.clRowId.LayoutViewField = Me.layoutViewField_clRowId
        Me.clRowId.Name = "clRowId"
        Me.clRowId.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clRowId
        '
        Me.layoutViewField_clRowId.EditorPreferredWidth = 20
        Me.layoutViewField_clRowId.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clRowId.Name = "layoutViewField_clRowId"
        Me.layoutViewField_clRowId.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clRowId.Size = New System.Drawing.Size(1658, 504)
        Me.layoutViewField_clRowId.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clRowId.TextSize = New System.Drawing.Size(131, 20)
        '
        'clSel
        '
        Me.clSel.Caption = "انتخاب"
        Me.clSel.FieldName = "Sel"
        Me.clSel.LayoutViewField = Me.layoutViewField_clSel
        Me.clSel.Name = "clSel"
        Me.clSel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        '
        'layoutViewField_clSel
        '
        Me.layoutViewField_clSel.EditorPreferredWidth = 20
        Me.layoutViewField_clSel.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clSel.Name = "layoutViewField_clSel"
        Me.layoutViewField_clSel.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clSel.Size = New System.Drawing.Size(1658, 504)
        Me.layoutViewField_clSel.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clSel.TextSize = New System.Drawing.Size(131, 20)
        '
        'clAutoFlag
        '
        Me.clAutoFlag.Caption = "خودکار"
        Me.clAutoFlag.FieldName = "AutoFlag"
        Me.clAutoFlag.LayoutViewField = Me.layoutViewField_clAutoFlag
        Me.clAutoFlag.Name = "clAutoFlag"
        '
        'layoutViewField_clAutoFlag
        '
        Me.layoutViewField_clAutoFlag.EditorPreferredWidth = 20
        Me.layoutViewField_clAutoFlag.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clAutoFlag.Name = "layoutViewField_clAutoFlag"
        Me.layoutViewField_clAutoFlag.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAutoFlag.Size = New System.Drawing.Size(94, 96)
        Me.layoutViewField_clAutoFlag.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAutoFlag.TextSize = New System.Drawing.Size(69, 13)
        '
        'clDocStatus
        '
        Me.clDocStatus.Caption = "کدوضعیت"
        Me.clDocStatus.FieldName = "DocStatus"
        Me.clDocStatus.LayoutViewField = Me.layoutViewField_clDocStatus
        Me.clDocStatus.Name = "clDocStatus"
        '
        'layoutViewField_clDocStatus
        '
        Me.layoutViewField_clDocStatus.EditorPreferredWidth = 734
        Me.layoutViewField_clDocStatus.Location = New System.Drawing.Point(844, 48)
        Me.layoutViewField_clDocStatus.Name = "layoutViewField_clDocStatus"
        Me.layoutViewField_clDocStatus.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocStatus.Size = New System.Drawing.Size(808, 24)
        Me.layoutViewField_clDocStatus.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocStatus.TextSize = New System.Drawing.Size(69, 13)
        '
        'clDocStatusName
        '
        Me.clDocStatusName.Caption = "وضعیت"
        Me.clDocStatusName.FieldName = "DocStatusName"
        Me.clDocStatusName.LayoutViewField = Me.layoutViewField_clDocStatusName
        Me.clDocStatusName.Name = "clDocStatusName"
        '
        'layoutViewField_clDocStatusName
        '
        Me.layoutViewField_clDocStatusName.EditorPreferredWidth = 676
        Me.layoutViewField_clDocStatusName.Location = New System.Drawing.Point(94, 48)
        Me.layoutViewField_clDocStatusName.Name = "layoutViewField_clDocStatusName"
        Me.layoutViewField_clDocStatusName.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocStatusName.Size = New System.Drawing.Size(750, 24)
        Me.layoutViewField_clDocStatusName.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocStatusName.TextSize = New System.Drawing.Size(69, 13)
        '
        'clFinancYear
        '
        Me.clFinancYear.Caption = "سال"
        Me.clFinancYear.FieldName = "FinancYear"
        Me.clFinancYear.LayoutViewField = Me.Item1
        Me.clFinancYear.Name = "clFinancYear"
        Me.clFinancYear.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'Item1
        '
        Me.Item1.EditorPreferredWidth = 158
        Me.Item1.Location = New System.Drawing.Point(1420, 0)
        Me.Item1.Name = "Item1"
        Me.Item1.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Item1.Size = New System.Drawing.Size(232, 24)
        Me.Item1.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Item1.TextSize = New System.Drawing.Size(69, 13)
        '
        'clTempDocNo
        '
        Me.clTempDocNo.Caption = "شماره موقت"
        Me.clTempDocNo.DisplayFormat.FormatString = "N0"
        Me.clTempDocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.clTempDocNo.FieldName = "TempDocNo"
        Me.clTempDocNo.LayoutViewField = Me.Item2
        Me.clTempDocNo.Name = "clTempDocNo"
        Me.clTempDocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'Item2
        '
        Me.Item2.EditorPreferredWidth = 143
        Me.Item2.Location = New System.Drawing.Point(1203, 0)
        Me.Item2.Name = "Item2"
        Me.Item2.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Item2.Size = New System.Drawing.Size(217, 24)
        Me.Item2.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Item2.TextSize = New System.Drawing.Size(69, 13)
        '
        'clAlDocNo
        '
        Me.clAlDocNo.Caption = "شماره دائم"
        Me.clAlDocNo.FieldName = "AlDocNo"
        Me.clAlDocNo.LayoutViewField = Me.layoutViewField_clAlDocNo
        Me.clAlDocNo.Name = "clAlDocNo"
        Me.clAlDocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clAlDocNo
        '
        Me.layoutViewField_clAlDocNo.EditorPreferredWidth = 141
        Me.layoutViewField_clAlDocNo.Location = New System.Drawing.Point(844, 0)
        Me.layoutViewField_clAlDocNo.Name = "layoutViewField_clAlDocNo"
        Me.layoutViewField_clAlDocNo.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAlDocNo.Size = New System.Drawing.Size(215, 24)
        Me.layoutViewField_clAlDocNo.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAlDocNo.TextSize = New System.Drawing.Size(69, 13)
        '
        'clTotaldocNo
        '
        Me.clTotaldocNo.Caption = "شماره کل"
        Me.clTotaldocNo.FieldName = "TotaldocNo"
        Me.clTotaldocNo.LayoutViewField = Me.layoutViewField_clTotaldocNo
        Me.clTotaldocNo.Name = "clTotaldocNo"
        Me.clTotaldocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clTotaldocNo
        '
        Me.layoutViewField_clTotaldocNo.EditorPreferredWidth = 676
        Me.layoutViewField_clTotaldocNo.Location = New System.Drawing.Point(94, 0)
        Me.layoutViewField_clTotaldocNo.Name = "layoutViewField_clTotaldocNo"
        Me.layoutViewField_clTotaldocNo.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clTotaldocNo.Size = New System.Drawing.Size(750, 24)
        Me.layoutViewField_clTotaldocNo.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clTotaldocNo.TextSize = New System.Drawing.Size(69, 13)
        '
        'clStrDocDate
        '
        Me.clStrDocDate.Caption = "تاریخ"
        Me.clStrDocDate.FieldName = "StrDocDate"
        Me.clStrDocDate.LayoutViewField = Me.layoutViewField_clStrDocDate
        Me.clStrDocDate.Name = "clStrDocDate"
        Me.clStrDocDate.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clStrDocDate
        '
        Me.layoutViewField_clStrDocDate.EditorPreferredWidth = 70
        Me.layoutViewField_clStrDocDate.Location = New System.Drawing.Point(1059, 0)
        Me.layoutViewField_clStrDocDate.Name = "layoutViewField_clStrDocDate"
        Me.layoutViewField_clStrDocDate.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clStrDocDate.Size = New System.Drawing.Size(144, 24)
        Me.layoutViewField_clStrDocDate.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clStrDocDate.TextSize = New System.Drawing.Size(69, 13)
        '
        'clDocDate
        '
        Me.clDocDate.Caption = "تاریخ عددی"
        Me.clDocDate.FieldName = "DocDate"
        Me.clDocDate.LayoutViewField = Me.layoutViewField_clDocDate
        Me.clDocDate.Name = "clDocDate"
        Me.clDocDate.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clDocDate
        '
        Me.layoutViewField_clDocDate.EditorPreferredWidth = 20
        Me.layoutViewField_clDocDate.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clDocDate.Name = "layoutViewField_clDocDate"
        Me.layoutViewField_clDocDate.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocDate.Size = New System.Drawing.Size(1658, 504)
        Me.layoutViewField_clDocDate.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocDate.TextSize = New System.Drawing.Size(131, 20)
        '
        'clInsertDate
        '
        Me.clInsertDate.Caption = "تاریخ ثبت"
        Me.clInsertDate.FieldName = "InsertDate"
        Me.clInsertDate.LayoutViewField = Me.layoutViewField_clInsertDate
        Me.clInsertDate.Name = "clInsertDate"
        Me.clInsertDate.UnboundType = DevExpress.Data.UnboundColumnType.DateTime
        '
        'layoutViewField_clInsertDate
        '
        Me.layoutViewField_clInsertDate.EditorPreferredWidth = 74
        Me.layoutViewField_clInsertDate.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clInsertDate.Name = "layoutViewField_clInsertDate"
        Me.layoutViewField_clInsertDate.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clInsertDate.Size = New System.Drawing.Size(1658, 504)
        Me.layoutViewField_clInsertDate.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clInsertDate.TextSize = New System.Drawing.Size(69, 13)
        '
        'clSystemCode
        '
        Me.clSystemCode.Caption = "کد سیستم"
        Me.clSystemCode.FieldName = "SystemCode"
        Me.clSystemCode.LayoutViewField = Me.layoutViewField_clSystemCode
        Me.clSystemCode.Name = "clSystemCode"
        Me.clSystemCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clSystemCode
        '
        Me.layoutViewField_clSystemCode.EditorPreferredWidth = 158
        Me.layoutViewField_clSystemCode.Location = New System.Drawing.Point(1420, 24)
        Me.layoutViewField_clSystemCode.Name = "layoutViewField_clSystemCode"
        Me.layoutViewField_clSystemCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clSystemCode.Size = New System.Drawing.Size(232, 24)
        Me.layoutViewField_clSystemCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clSystemCode.TextSize = New System.Drawing.Size(69, 13)
        '
        'clSysDesc
        '
        Me.clSysDesc.Caption = "سیستم"
        Me.clSysDesc.FieldName = "SysDesc"
        Me.clSysDesc.LayoutViewField = Me.layoutViewField_clSysDesc
        Me.clSysDesc.Name = "clSysDesc"
        Me.clSysDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clSysDesc
        '
        Me.layoutViewField_clSysDesc.EditorPreferredWidth = 143
        Me.layoutViewField_clSysDesc.Location = New System.Drawing.Point(1203, 24)
        Me.layoutViewField_clSysDesc.Name = "layoutViewField_clSysDesc"
        Me.layoutViewField_clSysDesc.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clSysDesc.Size = New System.Drawing.Size(217, 24)
        Me.layoutViewField_clSysDesc.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clSysDesc.TextSize = New System.Drawing.Size(69, 13)
        '
        'clUserCode
        '
        Me.clUserCode.Caption = "کد کاربر"
        Me.clUserCode.FieldName = "UserCode"
        Me.clUserCode.LayoutViewField = Me.layoutViewField_clUserCode
        Me.clUserCode.Name = "clUserCode"
        Me.clUserCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clUserCode
        '
        Me.layoutViewField_clUserCode.EditorPreferredWidth = 158
        Me.layoutViewField_clUserCode.Location = New System.Drawing.Point(1420, 72)
        Me.layoutViewField_clUserCode.Name = "layoutViewField_clUserCode"
        Me.layoutViewField_clUserCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clUserCode.Size = New System.Drawing.Size(232, 24)
        Me.layoutViewField_clUserCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clUserCode.TextSize = New System.Drawing.Size(69, 13)
        '
        'clUserName
        '
        Me.clUserName.Caption = "نام كاربر"
        Me.clUserName.FieldName = "UserName"
        Me.clUserName.LayoutViewField = Me.layoutViewField_clUserName
        Me.clUserName.Name = "clUserName"
        Me.clUserName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clUserName
        '
        Me.layoutViewField_clUserName.EditorPreferredWidth = 502
        Me.layoutViewField_clUserName.Location = New System.Drawing.Point(844, 72)
        Me.layoutViewField_clUserName.Name = "layoutViewField_clUserName"
        Me.layoutViewField_clUserName.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clUserName.Size = New System.Drawing.Size(576, 24)
        Me.layoutViewField_clUserName.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clUserName.TextSize = New System.Drawing.Size(69, 13)
        '
        'clOKUserCode
        '
        Me.clOKUserCode.Caption = "کدتاییدکننده"
        Me.clOKUserCode.FieldName = "OKUserCode"
        Me.clOKUserCode.LayoutViewField = Me.layoutViewField_clOKUserCode
        Me.clOKUserCode.Name = "clOKUserCode"
        Me.clOKUserCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clOKUserCode
        '
        Me.layoutViewField_clOKUserCode.EditorPreferredWidth = 160
        Me.layoutViewField_clOKUserCode.Location = New System.Drawing.Point(610, 72)
        Me.layoutViewField_clOKUserCode.Name = "layoutViewField_clOKUserCode"
        Me.layoutViewField_clOKUserCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clOKUserCode.Size = New System.Drawing.Size(234, 24)
        Me.layoutViewField_clOKUserCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clOKUserCode.TextSize = New System.Drawing.Size(69, 13)
        '
        'clOKUserName
        '
        Me.clOKUserName.Caption = "نام تایید کننده"
        Me.clOKUserName.FieldName = "OKUserName"
        Me.clOKUserName.LayoutViewField = Me.layoutViewField_clOKUserName
        Me.clOKUserName.Name = "clOKUserName"
        Me.clOKUserName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clOKUserName
        '
        Me.layoutViewField_clOKUserName.EditorPreferredWidth = 442
        Me.layoutViewField_clOKUserName.Location = New System.Drawing.Point(94, 72)
        Me.layoutViewField_clOKUserName.Name = "layoutViewField_clOKUserName"
        Me.layoutViewField_clOKUserName.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clOKUserName.Size = New System.Drawing.Size(516, 24)
        Me.layoutViewField_clOKUserName.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clOKUserName.TextSize = New System.Drawing.Size(69, 13)
        '
        'clDocOpCode
        '
        Me.clDocOpCode.Caption = "کد عملیاتی"
        Me.clDocOpCode.FieldName = "DocOpCode"
        Me.clDocOpCode.LayoutViewField = Me.layoutViewField_clDocOpCode
        Me.clDocOpCode.Name = "clDocOpCode"
        Me.clDocOpCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clDocOpCode
        '
        Me.layoutViewField_clDocOpCode.EditorPreferredWidth = 285
        Me.layoutViewField_clDocOpCode.Location = New System.Drawing.Point(844, 24)
        Me.layoutViewField_clDocOpCode.Name = "layoutViewField_clDocOpCode"
        Me.layoutViewField_clDocOpCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocOpCode.Size = New System.Drawing.Size(359, 24)
        Me.layoutViewField_clDocOpCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocOpCode.TextSize = New System.Drawing.Size(69, 13)
        '
        'clBDocDesc
        '
        Me.clBDocDesc.Caption = "شرح عملیاتی"
        Me.clBDocDesc.FieldName = "BDocDesc"
        Me.clBDocDesc.LayoutViewField = Me.layoutViewField_clBDocDesc
        Me.clBDocDesc.Name = "clBDocDesc"
        Me.clBDocDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clBDocDesc
        '
        Me.layoutViewField_clBDocDesc.EditorPreferredWidth = 676
        Me.layoutViewField_clBDocDesc.Location = New System.Drawing.Point(94, 24)
        Me.layoutViewField_clBDocDesc.Name = "layoutViewField_clBDocDesc"
        Me.layoutViewField_clBDocDesc.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clBDocDesc.Size = New System.Drawing.Size(750, 24)
        Me.layoutViewField_clBDocDesc.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clBDocDesc.TextSize = New System.Drawing.Size(69, 13)
        '
        'clDocDesc
        '
        Me.clDocDesc.Caption = "شرح سند"
        Me.clDocDesc.FieldName = "DocDesc"
        Me.clDocDesc.LayoutViewField = Me.layoutViewField_clDocDesc
        Me.clDocDesc.Name = "clDocDesc"
        Me.clDocDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clDocDesc
        '
        Me.layoutViewField_clDocDesc.EditorPreferredWidth = 1578
        Me.layoutViewField_clDocDesc.Location = New System.Drawing.Point(0, 96)
        Me.layoutViewField_clDocDesc.Name = "layoutViewField_clDocDesc"
        Me.layoutViewField_clDocDesc.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocDesc.Size = New System.Drawing.Size(1652, 24)
        Me.layoutViewField_clDocDesc.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDocDesc.TextSize = New System.Drawing.Size(69, 13)
        '
        'clTotalAccCode
        '
        Me.clTotalAccCode.Caption = "کدکل"
        Me.clTotalAccCode.FieldName = "TotalAccCode"
        Me.clTotalAccCode.LayoutViewField = Me.layoutViewField_clTotalAccCode
        Me.clTotalAccCode.Name = "clTotalAccCode"
        Me.clTotalAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clTotalAccCode
        '
        Me.layoutViewField_clTotalAccCode.EditorPreferredWidth = 441
        Me.layoutViewField_clTotalAccCode.Location = New System.Drawing.Point(1075, 0)
        Me.layoutViewField_clTotalAccCode.Name = "layoutViewField_clTotalAccCode"
        Me.layoutViewField_clTotalAccCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clTotalAccCode.Size = New System.Drawing.Size(577, 24)
        Me.layoutViewField_clTotalAccCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clTotalAccCode.TextSize = New System.Drawing.Size(131, 13)
        '
        'clTotalAccDesc
        '
        Me.clTotalAccDesc.Caption = "شرح کل"
        Me.clTotalAccDesc.FieldName = "TotalAccDesc"
        Me.clTotalAccDesc.LayoutViewField = Me.layoutViewField_clTotalAccDesc
        Me.clTotalAccDesc.Name = "clTotalAccDesc"
        Me.clTotalAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clTotalAccDesc
        '
        Me.layoutViewField_clTotalAccDesc.EditorPreferredWidth = 939
        Me.layoutViewField_clTotalAccDesc.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clTotalAccDesc.Name = "layoutViewField_clTotalAccDesc"
        Me.layoutViewField_clTotalAccDesc.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clTotalAccDesc.Size = New System.Drawing.Size(1075, 24)
        Me.layoutViewField_clTotalAccDesc.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clTotalAccDesc.TextSize = New System.Drawing.Size(131, 13)
        '
        'clAstAccCode
        '
        Me.clAstAccCode.Caption = "کدمعین"
        Me.clAstAccCode.FieldName = "AstAccCode"
        Me.clAstAccCode.LayoutViewField = Me.layoutViewField_clAstAccCode
        Me.clAstAccCode.Name = "clAstAccCode"
        Me.clAstAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clAstAccCode
        '
        Me.layoutViewField_clAstAccCode.EditorPreferredWidth = 441
        Me.layoutViewField_clAstAccCode.Location = New System.Drawing.Point(1075, 24)
        Me.layoutViewField_clAstAccCode.Name = "layoutViewField_clAstAccCode"
        Me.layoutViewField_clAstAccCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAstAccCode.Size = New System.Drawing.Size(577, 24)
        Me.layoutViewField_clAstAccCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAstAccCode.TextSize = New System.Drawing.Size(131, 13)
        '
        'clAstAccDesc
        '
        Me.clAstAccDesc.Caption = "شرح معین"
        Me.clAstAccDesc.FieldName = "AstAccDesc"
        Me.clAstAccDesc.LayoutViewField = Me.layoutViewField_clAstAccDesc
        Me.clAstAccDesc.Name = "clAstAccDesc"
        Me.clAstAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clAstAccDesc
        '
        Me.layoutViewField_clAstAccDesc.EditorPreferredWidth = 939
        Me.layoutViewField_clAstAccDesc.Location = New System.Drawing.Point(0, 24)
        Me.layoutViewField_clAstAccDesc.Name = "layoutViewField_clAstAccDesc"
        Me.layoutViewField_clAstAccDesc.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAstAccDesc.Size = New System.Drawing.Size(1075, 24)
        Me.layoutViewField_clAstAccDesc.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clAstAccDesc.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDetailAccCode2
        '
        Me.clDetailAccCode2.Caption = "کدمرکز/تفصیل دوم"
        Me.clDetailAccCode2.FieldName = "DetailAccCode2"
        Me.clDetailAccCode2.LayoutViewField = Me.layoutViewField_clDetailAccCode2
        Me.clDetailAccCode2.Name = "clDetailAccCode2"
        Me.clDetailAccCode2.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clDetailAccCode2
        '
        Me.layoutViewField_clDetailAccCode2.EditorPreferredWidth = 441
        Me.layoutViewField_clDetailAccCode2.Location = New System.Drawing.Point(1075, 48)
        Me.layoutViewField_clDetailAccCode2.Name = "layoutViewField_clDetailAccCode2"
        Me.layoutViewField_clDetailAccCode2.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccCode2.Size = New System.Drawing.Size(577, 24)
        Me.layoutViewField_clDetailAccCode2.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccCode2.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDetailAccDesc2
        '
        Me.clDetailAccDesc2.Caption = "شرح مرکز/شرح تفصیل دوم"
        Me.clDetailAccDesc2.FieldName = "DetailAccDesc2"
        Me.clDetailAccDesc2.LayoutViewField = Me.layoutViewField_clDetailAccDesc2
        Me.clDetailAccDesc2.Name = "clDetailAccDesc2"
        Me.clDetailAccDesc2.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clDetailAccDesc2
        '
        Me.layoutViewField_clDetailAccDesc2.EditorPreferredWidth = 939
        Me.layoutViewField_clDetailAccDesc2.Location = New System.Drawing.Point(0, 48)
        Me.layoutViewField_clDetailAccDesc2.Name = "layoutViewField_clDetailAccDesc2"
        Me.layoutViewField_clDetailAccDesc2.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccDesc2.Size = New System.Drawing.Size(1075, 24)
        Me.layoutViewField_clDetailAccDesc2.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccDesc2.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDetailAccCode
        '
        Me.clDetailAccCode.Caption = "کدتفصیل1"
        Me.clDetailAccCode.FieldName = "DetailAccCode"
        Me.clDetailAccCode.LayoutViewField = Me.layoutViewField_clDetailAccCode
        Me.clDetailAccCode.Name = "clDetailAccCode"
        Me.clDetailAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clDetailAccCode
        '
        Me.layoutViewField_clDetailAccCode.EditorPreferredWidth = 441
        Me.layoutViewField_clDetailAccCode.Location = New System.Drawing.Point(1075, 72)
        Me.layoutViewField_clDetailAccCode.Name = "layoutViewField_clDetailAccCode"
        Me.layoutViewField_clDetailAccCode.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccCode.Size = New System.Drawing.Size(577, 24)
        Me.layoutViewField_clDetailAccCode.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccCode.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDetailAccDesc1
        '
        Me.clDetailAccDesc1.Caption = "شرح تفصیل 1"
        Me.clDetailAccDesc1.FieldName = "DetailAccDesc1"
        Me.clDetailAccDesc1.LayoutViewField = Me.layoutViewField_clDetailAccDesc1
        Me.clDetailAccDesc1.Name = "clDetailAccDesc1"
        Me.clDetailAccDesc1.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clDetailAccDesc1
        '
        Me.layoutViewField_clDetailAccDesc1.EditorPreferredWidth = 939
        Me.layoutViewField_clDetailAccDesc1.Location = New System.Drawing.Point(0, 72)
        Me.layoutViewField_clDetailAccDesc1.Name = "layoutViewField_clDetailAccDesc1"
        Me.layoutViewField_clDetailAccDesc1.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccDesc1.Size = New System.Drawing.Size(1075, 24)
        Me.layoutViewField_clDetailAccDesc1.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccDesc1.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDetailAccCode3
        '
        Me.clDetailAccCode3.Caption = "کدتفصیل 3"
        Me.clDetailAccCode3.FieldName = "DetailAccCode3"
        Me.clDetailAccCode3.LayoutViewField = Me.layoutViewField_clDetailAccCode3
        Me.clDetailAccCode3.Name = "clDetailAccCode3"
        Me.clDetailAccCode3.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clDetailAccCode3
        '
        Me.layoutViewField_clDetailAccCode3.EditorPreferredWidth = 441
        Me.layoutViewField_clDetailAccCode3.Location = New System.Drawing.Point(1075, 96)
        Me.layoutViewField_clDetailAccCode3.Name = "layoutViewField_clDetailAccCode3"
        Me.layoutViewField_clDetailAccCode3.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccCode3.Size = New System.Drawing.Size(577, 24)
        Me.layoutViewField_clDetailAccCode3.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccCode3.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDetailAccDesc3
        '
        Me.clDetailAccDesc3.Caption = "شرح تفصیل 3"
        Me.clDetailAccDesc3.FieldName = "DetailAccDesc3"
        Me.clDetailAccDesc3.LayoutViewField = Me.layoutViewField_clDetailAccDesc3
        Me.clDetailAccDesc3.Name = "clDetailAccDesc3"
        Me.clDetailAccDesc3.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clDetailAccDesc3
        '
        Me.layoutViewField_clDetailAccDesc3.EditorPreferredWidth = 939
        Me.layoutViewField_clDetailAccDesc3.Location = New System.Drawing.Point(0, 96)
        Me.layoutViewField_clDetailAccDesc3.Name = "layoutViewField_clDetailAccDesc3"
        Me.layoutViewField_clDetailAccDesc3.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccDesc3.Size = New System.Drawing.Size(1075, 24)
        Me.layoutViewField_clDetailAccDesc3.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDetailAccDesc3.TextSize = New System.Drawing.Size(131, 13)
        '
        'clArticle
        '
        Me.clArticle.Caption = "آرتیکل"
        Me.clArticle.FieldName = "ArticleDesc"
        Me.clArticle.LayoutViewField = Me.layoutViewField_clArticle
        Me.clArticle.Name = "clArticle"
        Me.clArticle.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'layoutViewField_clArticle
        '
        Me.layoutViewField_clArticle.EditorPreferredWidth = 1516
        Me.layoutViewField_clArticle.Location = New System.Drawing.Point(0, 120)
        Me.layoutViewField_clArticle.Name = "layoutViewField_clArticle"
        Me.layoutViewField_clArticle.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clArticle.Size = New System.Drawing.Size(1652, 24)
        Me.layoutViewField_clArticle.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clArticle.TextSize = New System.Drawing.Size(131, 13)
        '
        'clDebtPrice
        '
        Me.clDebtPrice.Caption = "بدهکار"
        Me.clDebtPrice.DisplayFormat.FormatString = "N0"
        Me.clDebtPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.clDebtPrice.FieldName = "DebtPrice"
        Me.clDebtPrice.LayoutViewField = Me.layoutViewField_clDebtPrice
        Me.clDebtPrice.Name = "clDebtPrice"
        Me.clDebtPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clDebtPrice
        '
        Me.layoutViewField_clDebtPrice.EditorPreferredWidth = 441
        Me.layoutViewField_clDebtPrice.Location = New System.Drawing.Point(1075, 144)
        Me.layoutViewField_clDebtPrice.Name = "layoutViewField_clDebtPrice"
        Me.layoutViewField_clDebtPrice.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDebtPrice.Size = New System.Drawing.Size(577, 192)
        Me.layoutViewField_clDebtPrice.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clDebtPrice.TextSize = New System.Drawing.Size(131, 13)
        '
        'clCredPrice
        '
        Me.clCredPrice.Caption = "بستانکار"
        Me.clCredPrice.DisplayFormat.FormatString = "N0"
        Me.clCredPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.clCredPrice.FieldName = "CredPrice"
        Me.clCredPrice.LayoutViewField = Me.layoutViewField_clCredPrice
        Me.clCredPrice.Name = "clCredPrice"
        Me.clCredPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'layoutViewField_clCredPrice
        '
        Me.layoutViewField_clCredPrice.EditorPreferredWidth = 939
        Me.layoutViewField_clCredPrice.Location = New System.Drawing.Point(0, 144)
        Me.layoutViewField_clCredPrice.Name = "layoutViewField_clCredPrice"
        Me.layoutViewField_clCredPrice.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clCredPrice.Size = New System.Drawing.Size(1075, 192)
        Me.layoutViewField_clCredPrice.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clCredPrice.TextSize = New System.Drawing.Size(131, 13)
        '
        'clidRow
        '
        Me.clidRow.Caption = "شماره ردیف سیستم"
        Me.clidRow.FieldName = "idRow"
        Me.clidRow.LayoutViewField = Me.layoutViewField_clidRow
        Me.clidRow.Name = "clidRow"
        Me.clidRow.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        '
        'layoutViewField_clidRow
        '
        Me.layoutViewField_clidRow.EditorPreferredWidth = 20
        Me.layoutViewField_clidRow.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clidRow.Name = "layoutViewField_clidRow"
        Me.layoutViewField_clidRow.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clidRow.Size = New System.Drawing.Size(1658, 504)
        Me.layoutViewField_clidRow.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clidRow.TextSize = New System.Drawing.Size(131, 20)
        '
        'clidAutoDoc
        '
        Me.clidAutoDoc.Caption = "شماره خودکار ردیف"
        Me.clidAutoDoc.FieldName = "idAutoDoc"
        Me.clidAutoDoc.LayoutViewField = Me.layoutViewField_clidAutoDoc
        Me.clidAutoDoc.Name = "clidAutoDoc"
        Me.clidAutoDoc.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        '
        'layoutViewField_clidAutoDoc
        '
        Me.layoutViewField_clidAutoDoc.EditorPreferredWidth = 20
        Me.layoutViewField_clidAutoDoc.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_clidAutoDoc.Name = "layoutViewField_clidAutoDoc"
        Me.layoutViewField_clidAutoDoc.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clidAutoDoc.Size = New System.Drawing.Size(1658, 504)
        Me.layoutViewField_clidAutoDoc.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.layoutViewField_clidAutoDoc.TextSize = New System.Drawing.Size(131, 20)
        '
        'EqList
        '
        Me.EqList.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.LevelTemplate = Me.EqLayout
        GridLevelNode1.RelationName = "Level1"
        GridLevelNode2.LevelTemplate = Me.EqCard
        GridLevelNode2.RelationName = "Level2"
        Me.EqList.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1, GridLevelNode2})
        Me.EqList.Location = New System.Drawing.Point(0, 0)
        Me.EqList.LookAndFeel.SkinName = "Office 2013 Light Gray"
        Me.EqList.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.EqList.MainView = Me.EqGrid
        Me.EqList.Name = "EqList"
        Me.EqList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EqList.Size = New System.Drawing.Size(998, 316)
        Me.EqList.TabIndex = 48
        Me.EqList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.EqCard, Me.EqGrid, Me.EqLayout})
        '
        'EqCard
        '
        Me.EqCard.FocusedCardTopFieldIndex = 0
        Me.EqCard.GridControl = Me.EqList
        Me.EqCard.Name = "EqCard"
        Me.EqCard.ViewCaption = "سند"
        '
        'EqGrid
        '
        Me.EqGrid.Appearance.Row.Options.UseTextOptions = True
        Me.EqGrid.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.EqGrid.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.RowId, Me.Sel, Me.AutoFlag, Me.DocStatus, Me.DocStatusName, Me.FinancYear, Me.TempDocNo, Me.AlDocNo, Me.TotaldocNo, Me.StrDocDate, Me.DocDate, Me.InsertDate, Me.SystemCode, Me.SysDesc, Me.UserCode, Me.UserName, Me.OKUserCode, Me.OKUserName, Me.DocOpCode, Me.BDocDesc, Me.DocDesc, Me.TotalAccCode, Me.TotalAccDesc, Me.AstAccCode, Me.AstAccDesc, Me.DetailAccCode2, Me.DetailAccDesc2, Me.DetailAccCode, Me.DetailAccDesc1, Me.DetailAccCode3, Me.DetailAccDesc3, Me.ArticleDesc, Me.DebtPrice, Me.CredPrice, Me.idRow, Me.idAutoDoc})
        Me.EqGrid.GridControl = Me.EqList
        Me.EqGrid.GroupPanelText = "برای گروه بندی فیلدهارا اینجا رها کنید"
        Me.EqGrid.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "DebtPrice", Me.DebtPrice, "N0"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CredPrice", Me.CredPrice, "N0")})
        Me.EqGrid.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.EqGrid.Name = "EqGrid"
        Me.EqGrid.OptionsFind.AlwaysVisible = True
        Me.EqGrid.OptionsFind.FindNullPrompt = "عبارت جهت جستجو..."
        Me.EqGrid.OptionsFind.ShowClearButton = False
        Me.EqGrid.OptionsFind.ShowCloseButton = False
        Me.EqGrid.OptionsFind.ShowFindButton = False
        Me.EqGrid.OptionsView.ColumnAutoWidth = False
        Me.EqGrid.OptionsView.ShowFooter = True
        '
        'RowId
        '
        Me.RowId.Caption = "ردیف"
        Me.RowId.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RowId.FieldName = "RowId"
        Me.RowId.Name = "RowId"
        Me.RowId.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.RowId.Visible = True
        Me.RowId.VisibleIndex = 0
        Me.RowId.Width = 30
        '
        'Sel
        '
        Me.Sel.Caption = "انتخاب"
        Me.Sel.FieldName = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.Sel.Width = 37
        '
        'AutoFlag
        '
        Me.AutoFlag.Caption = "خودکار"
        Me.AutoFlag.FieldName = "AutoFlag"
        Me.AutoFlag.Name = "AutoFlag"
        Me.AutoFlag.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.AutoFlag.Visible = True
        Me.AutoFlag.VisibleIndex = 1
        Me.AutoFlag.Width = 37
        '
        'DocStatus
        '
        Me.DocStatus.Caption = "کدوضعیت"
        Me.DocStatus.DisplayFormat.FormatString = "N0"
        Me.DocStatus.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DocStatus.FieldName = "DocStatus"
        Me.DocStatus.Name = "DocStatus"
        Me.DocStatus.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.DocStatus.Visible = True
        Me.DocStatus.VisibleIndex = 2
        Me.DocStatus.Width = 53
        '
        'DocStatusName
        '
        Me.DocStatusName.Caption = "وضعیت"
        Me.DocStatusName.FieldName = "DocStatusName"
        Me.DocStatusName.Name = "DocStatusName"
        Me.DocStatusName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DocStatusName.Visible = True
        Me.DocStatusName.VisibleIndex = 3
        Me.DocStatusName.Width = 42
        '
        'FinancYear
        '
        Me.FinancYear.Caption = "سال"
        Me.FinancYear.FieldName = "FinancYear"
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.FinancYear.Visible = True
        Me.FinancYear.VisibleIndex = 4
        Me.FinancYear.Width = 29
        '
        'TempDocNo
        '
        Me.TempDocNo.Caption = "شماره موقت"
        Me.TempDocNo.DisplayFormat.FormatString = "N0"
        Me.TempDocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TempDocNo.FieldName = "TempDocNo"
        Me.TempDocNo.Name = "TempDocNo"
        Me.TempDocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.TempDocNo.Visible = True
        Me.TempDocNo.VisibleIndex = 5
        Me.TempDocNo.Width = 67
        '
        'AlDocNo
        '
        Me.AlDocNo.Caption = "شماره دائم"
        Me.AlDocNo.DisplayFormat.FormatString = "N0"
        Me.AlDocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.AlDocNo.FieldName = "AlDocNo"
        Me.AlDocNo.Name = "AlDocNo"
        Me.AlDocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.AlDocNo.Visible = True
        Me.AlDocNo.VisibleIndex = 6
        Me.AlDocNo.Width = 60
        '
        'TotaldocNo
        '
        Me.TotaldocNo.Caption = "شماره کل"
        Me.TotaldocNo.DisplayFormat.FormatString = "N0"
        Me.TotaldocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TotaldocNo.FieldName = "TotaldocNo"
        Me.TotaldocNo.Name = "TotaldocNo"
        Me.TotaldocNo.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.TotaldocNo.Visible = True
        Me.TotaldocNo.VisibleIndex = 7
        Me.TotaldocNo.Width = 54
        '
        'StrDocDate
        '
        Me.StrDocDate.Caption = "تاریخ"
        Me.StrDocDate.FieldName = "StrDocDate"
        Me.StrDocDate.Name = "StrDocDate"
        Me.StrDocDate.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.StrDocDate.Visible = True
        Me.StrDocDate.VisibleIndex = 8
        Me.StrDocDate.Width = 29
        '
        'DocDate
        '
        Me.DocDate.Caption = "تاریخ عددی"
        Me.DocDate.FieldName = "DocDate"
        Me.DocDate.Name = "DocDate"
        Me.DocDate.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.DocDate.Width = 60
        '
        'InsertDate
        '
        Me.InsertDate.Caption = "تاریخ ثبت"
        Me.InsertDate.FieldName = "InsertDate"
        Me.InsertDate.Name = "InsertDate"
        Me.InsertDate.UnboundType = DevExpress.Data.UnboundColumnType.DateTime
        Me.InsertDate.Visible = True
        Me.InsertDate.VisibleIndex = 9
        Me.InsertDate.Width = 49
        '
        'SystemCode
        '
        Me.SystemCode.Caption = "کد سیستم"
        Me.SystemCode.DisplayFormat.FormatString = "N0"
        Me.SystemCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SystemCode.FieldName = "SystemCode"
        Me.SystemCode.Name = "SystemCode"
        Me.SystemCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.SystemCode.Visible = True
        Me.SystemCode.VisibleIndex = 10
        Me.SystemCode.Width = 61
        '
        'SysDesc
        '
        Me.SysDesc.Caption = "سیستم"
        Me.SysDesc.FieldName = "SysDesc"
        Me.SysDesc.Name = "SysDesc"
        Me.SysDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.SysDesc.Visible = True
        Me.SysDesc.VisibleIndex = 11
        Me.SysDesc.Width = 48
        '
        'UserCode
        '
        Me.UserCode.Caption = "کد کاربر"
        Me.UserCode.DisplayFormat.FormatString = "N0"
        Me.UserCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.UserCode.FieldName = "UserCode"
        Me.UserCode.Name = "UserCode"
        Me.UserCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.UserCode.Visible = True
        Me.UserCode.VisibleIndex = 12
        Me.UserCode.Width = 44
        '
        'UserName
        '
        Me.UserName.Caption = "نام كاربر"
        Me.UserName.FieldName = "UserName"
        Me.UserName.Name = "UserName"
        Me.UserName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.UserName.Visible = True
        Me.UserName.VisibleIndex = 13
        Me.UserName.Width = 46
        '
        'OKUserCode
        '
        Me.OKUserCode.Caption = "کدتاییدکننده"
        Me.OKUserCode.DisplayFormat.FormatString = "N0"
        Me.OKUserCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.OKUserCode.FieldName = "OKUserCode"
        Me.OKUserCode.Name = "OKUserCode"
        Me.OKUserCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.OKUserCode.Visible = True
        Me.OKUserCode.VisibleIndex = 14
        Me.OKUserCode.Width = 64
        '
        'OKUserName
        '
        Me.OKUserName.Caption = "نام تایید کننده"
        Me.OKUserName.FieldName = "OKUserName"
        Me.OKUserName.Name = "OKUserName"
        Me.OKUserName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.OKUserName.Visible = True
        Me.OKUserName.VisibleIndex = 15
        Me.OKUserName.Width = 72
        '
        'DocOpCode
        '
        Me.DocOpCode.Caption = "کد عملیاتی"
        Me.DocOpCode.DisplayFormat.FormatString = "N0"
        Me.DocOpCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DocOpCode.FieldName = "DocOpCode"
        Me.DocOpCode.Name = "DocOpCode"
        Me.DocOpCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.DocOpCode.Visible = True
        Me.DocOpCode.VisibleIndex = 16
        Me.DocOpCode.Width = 63
        '
        'BDocDesc
        '
        Me.BDocDesc.Caption = "شرح عملیاتی"
        Me.BDocDesc.FieldName = "BDocDesc"
        Me.BDocDesc.Name = "BDocDesc"
        Me.BDocDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.BDocDesc.Visible = True
        Me.BDocDesc.VisibleIndex = 17
        '
        'DocDesc
        '
        Me.DocDesc.Caption = "شرح سند"
        Me.DocDesc.FieldName = "DocDesc"
        Me.DocDesc.Name = "DocDesc"
        Me.DocDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DocDesc.Visible = True
        Me.DocDesc.VisibleIndex = 18
        Me.DocDesc.Width = 57
        '
        'TotalAccCode
        '
        Me.TotalAccCode.Caption = "کدکل"
        Me.TotalAccCode.DisplayFormat.FormatString = "N0"
        Me.TotalAccCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TotalAccCode.FieldName = "TotalAccCode"
        Me.TotalAccCode.Name = "TotalAccCode"
        Me.TotalAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.TotalAccCode.Visible = True
        Me.TotalAccCode.VisibleIndex = 19
        Me.TotalAccCode.Width = 34
        '
        'TotalAccDesc
        '
        Me.TotalAccDesc.Caption = "شرح کل"
        Me.TotalAccDesc.FieldName = "TotalAccDesc"
        Me.TotalAccDesc.Name = "TotalAccDesc"
        Me.TotalAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.TotalAccDesc.Visible = True
        Me.TotalAccDesc.VisibleIndex = 20
        Me.TotalAccDesc.Width = 49
        '
        'AstAccCode
        '
        Me.AstAccCode.Caption = "کدمعین"
        Me.AstAccCode.DisplayFormat.FormatString = "N0"
        Me.AstAccCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.AstAccCode.FieldName = "AstAccCode"
        Me.AstAccCode.Name = "AstAccCode"
        Me.AstAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.AstAccCode.Visible = True
        Me.AstAccCode.VisibleIndex = 21
        Me.AstAccCode.Width = 45
        '
        'AstAccDesc
        '
        Me.AstAccDesc.Caption = "شرح معین"
        Me.AstAccDesc.FieldName = "AstAccDesc"
        Me.AstAccDesc.Name = "AstAccDesc"
        Me.AstAccDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.AstAccDesc.Visible = True
        Me.AstAccDesc.VisibleIndex = 22
        Me.AstAccDesc.Width = 60
        '
        'DetailAccCode2
        '
        Me.DetailAccCode2.Caption = "کدمرکز/تفصیل دوم"
        Me.DetailAccCode2.DisplayFormat.FormatString = "N0"
        Me.DetailAccCode2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DetailAccCode2.FieldName = "DetailAccCode2"
        Me.DetailAccCode2.Name = "DetailAccCode2"
        Me.DetailAccCode2.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.DetailAccCode2.Visible = True
        Me.DetailAccCode2.VisibleIndex = 23
        Me.DetailAccCode2.Width = 96
        '
        'DetailAccDesc2
        '
        Me.DetailAccDesc2.Caption = "شرح مرکز/شرح تفصیل دوم"
        Me.DetailAccDesc2.FieldName = "DetailAccDesc2"
        Me.DetailAccDesc2.Name = "DetailAccDesc2"
        Me.DetailAccDesc2.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DetailAccDesc2.Visible = True
        Me.DetailAccDesc2.VisibleIndex = 24
        Me.DetailAccDesc2.Width = 137
        '
        'DetailAccCode
        '
        Me.DetailAccCode.Caption = "کدتفصیل1"
        Me.DetailAccCode.DisplayFormat.FormatString = "N0"
        Me.DetailAccCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DetailAccCode.FieldName = "DetailAccCode"
        Me.DetailAccCode.Name = "DetailAccCode"
        Me.DetailAccCode.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.DetailAccCode.Visible = True
        Me.DetailAccCode.VisibleIndex = 25
        Me.DetailAccCode.Width = 57
        '
        'DetailAccDesc1
        '
        Me.DetailAccDesc1.Caption = "شرح تفصیل 1"
        Me.DetailAccDesc1.FieldName = "DetailAccDesc1"
        Me.DetailAccDesc1.Name = "DetailAccDesc1"
        Me.DetailAccDesc1.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DetailAccDesc1.Visible = True
        Me.DetailAccDesc1.VisibleIndex = 26
        '
        'DetailAccCode3
        '
        Me.DetailAccCode3.Caption = "کدتفصیل 3"
        Me.DetailAccCode3.DisplayFormat.FormatString = "N0"
        Me.DetailAccCode3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DetailAccCode3.FieldName = "DetailAccCode3"
        Me.DetailAccCode3.Name = "DetailAccCode3"
        Me.DetailAccCode3.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.DetailAccCode3.Visible = True
        Me.DetailAccCode3.VisibleIndex = 27
        Me.DetailAccCode3.Width = 60
        '
        'DetailAccDesc3
        '
        Me.DetailAccDesc3.Caption = "شرح تفصیل 3"
        Me.DetailAccDesc3.FieldName = "DetailAccDesc3"
        Me.DetailAccDesc3.Name = "DetailAccDesc3"
        Me.DetailAccDesc3.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.DetailAccDesc3.Visible = True
        Me.DetailAccDesc3.VisibleIndex = 28
        '
        'ArticleDesc
        '
        Me.ArticleDesc.Caption = "آرتیکل"
        Me.ArticleDesc.FieldName = "ArticleDesc"
        Me.ArticleDesc.Name = "ArticleDesc"
        Me.ArticleDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ArticleDesc.Visible = True
        Me.ArticleDesc.VisibleIndex = 29
        Me.ArticleDesc.Width = 38
        '
        'DebtPrice
        '
        Me.DebtPrice.Caption = "بدهکار"
        Me.DebtPrice.DisplayFormat.FormatString = "N0"
        Me.DebtPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.DebtPrice.FieldName = "DebtPrice"
        Me.DebtPrice.Name = "DebtPrice"
        Me.DebtPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.DebtPrice.Visible = True
        Me.DebtPrice.VisibleIndex = 30
        Me.DebtPrice.Width = 40
        '
        'CredPrice
        '
        Me.CredPrice.Caption = "بستانکار"
        Me.CredPrice.DisplayFormat.FormatString = "N0"
        Me.CredPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CredPrice.FieldName = "CredPrice"
        Me.CredPrice.Name = "CredPrice"
        Me.CredPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.CredPrice.Visible = True
        Me.CredPrice.VisibleIndex = 31
        Me.CredPrice.Width = 48
        '
        'idRow
        '
        Me.idRow.Caption = "شماره ردیف سیستم"
        Me.idRow.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.idRow.FieldName = "idRow"
        Me.idRow.Name = "idRow"
        Me.idRow.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.idRow.Width = 20
        '
        'idAutoDoc
        '
        Me.idAutoDoc.Caption = "ردیف"
        Me.idAutoDoc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.idAutoDoc.FieldName = "idAutoDoc"
        Me.idAutoDoc.Name = "idAutoDoc"
        Me.idAutoDoc.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.idAutoDoc.Width = 20
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "TemplateCard"
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Group1, Me.Group2})
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 1
        Me.LayoutViewCard1.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutViewCard1.Text = "TemplateCard"
        Me.LayoutViewCard1.TextLocation = DevExpress.Utils.Locations.[Default]
        '
        'Group1
        '
        Me.Group1.CustomizationFormText = "سند"
        Me.Group1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Item1, Me.Item2, Me.layoutViewField_clAlDocNo, Me.layoutViewField_clTotaldocNo, Me.layoutViewField_clAutoFlag, Me.layoutViewField_clSystemCode, Me.layoutViewField_clSysDesc, Me.layoutViewField_clDocOpCode, Me.layoutViewField_clBDocDesc, Me.layoutViewField_clDocStatus, Me.layoutViewField_clDocStatusName, Me.layoutViewField_clUserCode, Me.layoutViewField_clUserName, Me.layoutViewField_clOKUserCode, Me.layoutViewField_clOKUserName, Me.layoutViewField_clStrDocDate, Me.layoutViewField_clDocDesc})
        Me.Group1.Location = New System.Drawing.Point(0, 0)
        Me.Group1.Name = "Group1"
        Me.Group1.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Group1.Size = New System.Drawing.Size(1658, 144)
        Me.Group1.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Group1.Text = "سند"
        Me.Group1.TextLocation = DevExpress.Utils.Locations.[Default]
        '
        'Group2
        '
        Me.Group2.CustomizationFormText = "اقلام"
        Me.Group2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_clTotalAccCode, Me.layoutViewField_clTotalAccDesc, Me.layoutViewField_clAstAccCode, Me.layoutViewField_clAstAccDesc, Me.layoutViewField_clDetailAccCode2, Me.layoutViewField_clDetailAccDesc2, Me.layoutViewField_clDetailAccCode, Me.layoutViewField_clDetailAccDesc1, Me.layoutViewField_clDetailAccCode3, Me.layoutViewField_clDetailAccDesc3, Me.layoutViewField_clArticle, Me.layoutViewField_clDebtPrice, Me.layoutViewField_clCredPrice})
        Me.Group2.Location = New System.Drawing.Point(0, 144)
        Me.Group2.Name = "Group2"
        Me.Group2.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Group2.Size = New System.Drawing.Size(1658, 360)
        Me.Group2.Spacing = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.Group2.Text = "اقلام"
        Me.Group2.TextLocation = DevExpress.Utils.Locations.[Default]
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(12, 33)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExit.Size = New System.Drawing.Size(59, 37)
        Me.CmdExit.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.CmdExit, "خروج")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(77, 33)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(59, 37)
        Me.CmdSave.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CmdSave, "ثبت")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.CmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(142, 33)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(59, 37)
        Me.CmdRet.TabIndex = 5
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازيابي")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'CmdExpExcel
        '
        Me.CmdExpExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExpExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExpExcel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExpExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExpExcel.Image = CType(resources.GetObject("CmdExpExcel.Image"), System.Drawing.Image)
        Me.CmdExpExcel.Location = New System.Drawing.Point(207, 33)
        Me.CmdExpExcel.Name = "CmdExpExcel"
        Me.CmdExpExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExpExcel.Size = New System.Drawing.Size(59, 37)
        Me.CmdExpExcel.TabIndex = 64
        Me.CmdExpExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdExpExcel, "خروجی اکسل")
        Me.CmdExpExcel.UseVisualStyleBackColor = False
        '
        'ChkCust
        '
        Me.ChkCust.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkCust.BackColor = System.Drawing.Color.Transparent
        Me.ChkCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkCust.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkCust.Location = New System.Drawing.Point(336, 11)
        Me.ChkCust.Name = "ChkCust"
        Me.ChkCust.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCust.Size = New System.Drawing.Size(126, 17)
        Me.ChkCust.TabIndex = 3
        Me.ChkCust.Text = "تغییر نمایش"
        Me.ChkCust.UseVisualStyleBackColor = False
        Me.ChkCust.Visible = False
        '
        'fgList
        '
        Me.fgList.AutoClipboard = True
        Me.fgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.IgnoreDiacritics = True
        Me.fgList.Location = New System.Drawing.Point(415, 0)
        Me.fgList.Name = "fgList"
        Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fgList.Rows.Count = 2
        Me.fgList.Rows.DefaultSize = 20
        Me.fgList.Size = New System.Drawing.Size(411, 158)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 4
        Me.fgList.Visible = False
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'TxtTdate
        '
        Me.TxtTdate.AllowPromptAsInput = False
        Me.TxtTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(542, 12)
        Me.TxtTdate.Mask = "####/##/##"
        Me.TxtTdate.Name = "TxtTdate"
        Me.TxtTdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtTdate.TabIndex = 1
        Me.TxtTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtFdate
        '
        Me.TxtFdate.AllowPromptAsInput = False
        Me.TxtFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(733, 12)
        Me.TxtFdate.Mask = "####/##/##"
        Me.TxtFdate.Name = "TxtFdate"
        Me.TxtFdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtFdate.TabIndex = 0
        Me.TxtFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me._tab)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmbAct)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmbOtherClause)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblOtherClause)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdExpExcel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtDocTo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblDocNoF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblDocNoTo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtDocF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtTdate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LbtDocDateTo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LbtDocDateF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtFdate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadSelDocType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Cmdcust)
        Me.SplitContainer1.Panel2.Controls.Add(Me._btnBatch)
        Me.SplitContainer1.Panel2.Controls.Add(Me._btnLoad)
        Me.SplitContainer1.Panel2.Controls.Add(Me._btnSave)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ChkComptFlag)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdRet)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ChkCust)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdSave)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1006, 424)
        Me.SplitContainer1.SplitterDistance = 342
        Me.SplitContainer1.TabIndex = 6
        '
        '_tab
        '
        Me._tab.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me._tab.Controls.Add(Me.tabPage1)
        Me._tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me._tab.Location = New System.Drawing.Point(0, 0)
        Me._tab.Multiline = True
        Me._tab.Name = "_tab"
        Me._tab.Padding = New System.Drawing.Point(0, 0)
        Me._tab.SelectedIndex = 0
        Me._tab.Size = New System.Drawing.Size(1006, 342)
        Me._tab.TabIndex = 49
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.RdView)
        Me.tabPage1.Controls.Add(Me.Label2)
        Me.tabPage1.Controls.Add(Me.CmdReplace)
        Me.tabPage1.Controls.Add(Me.EqList)
        Me.tabPage1.Controls.Add(Me.fgList)
        Me.tabPage1.Location = New System.Drawing.Point(4, 4)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Size = New System.Drawing.Size(998, 316)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "اسناد"
        '
        'RdView
        '
        Me.RdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdView.AutoSizeInLayoutControl = True
        Me.RdView.Location = New System.Drawing.Point(860, 0)
        Me.RdView.Name = "RdView"
        Me.RdView.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RdView.Properties.Appearance.Options.UseBackColor = True
        Me.RdView.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RdView.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "نمایش لیستی"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "نمایش کاربرگ")})
        Me.RdView.Size = New System.Drawing.Size(130, 48)
        Me.RdView.TabIndex = 50
        Me.RdView.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(378, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "جستجو..."
        '
        'CmdReplace
        '
        Me.CmdReplace.Location = New System.Drawing.Point(438, 12)
        Me.CmdReplace.Name = "CmdReplace"
        Me.CmdReplace.Size = New System.Drawing.Size(61, 22)
        Me.CmdReplace.TabIndex = 49
        Me.CmdReplace.Text = "جایگزینی"
        Me.CmdReplace.ToolTip = "Ctrl + H "
        '
        'CmbAct
        '
        Me.CmbAct.FormattingEnabled = True
        Me.CmbAct.Items.AddRange(New Object() {"=", "<=", "<", ">", ">="})
        Me.CmbAct.Location = New System.Drawing.Point(219, 2)
        Me.CmbAct.Name = "CmbAct"
        Me.CmbAct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbAct.Size = New System.Drawing.Size(48, 21)
        Me.CmbAct.TabIndex = 67
        Me.CmbAct.Text = "="
        '
        'CmbOtherClause
        '
        Me.CmbOtherClause.FormattingEnabled = True
        Me.CmbOtherClause.Location = New System.Drawing.Point(13, 2)
        Me.CmbOtherClause.Name = "CmbOtherClause"
        Me.CmbOtherClause.Size = New System.Drawing.Size(200, 21)
        Me.CmbOtherClause.TabIndex = 66
        '
        'LblOtherClause
        '
        Me.LblOtherClause.BackColor = System.Drawing.SystemColors.Control
        Me.LblOtherClause.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblOtherClause.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblOtherClause.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblOtherClause.Location = New System.Drawing.Point(271, 6)
        Me.LblOtherClause.Name = "LblOtherClause"
        Me.LblOtherClause.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblOtherClause.Size = New System.Drawing.Size(96, 17)
        Me.LblOtherClause.TabIndex = 65
        Me.LblOtherClause.Text = " نام عملیات :"
        '
        'txtDocTo
        '
        Me.txtDocTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocTo.Location = New System.Drawing.Point(542, 43)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(74, 21)
        Me.txtDocTo.TabIndex = 63
        Me.txtDocTo.Text = "9999999"
        '
        'LblDocNoF
        '
        Me.LblDocNoF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDocNoF.Location = New System.Drawing.Point(832, 46)
        Me.LblDocNoF.Name = "LblDocNoF"
        Me.LblDocNoF.Size = New System.Drawing.Size(31, 13)
        Me.LblDocNoF.TabIndex = 62
        Me.LblDocNoF.Text = "از سند"
        '
        'LblDocNoTo
        '
        Me.LblDocNoTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDocNoTo.Location = New System.Drawing.Point(642, 46)
        Me.LblDocNoTo.Name = "LblDocNoTo"
        Me.LblDocNoTo.Size = New System.Drawing.Size(30, 13)
        Me.LblDocNoTo.TabIndex = 61
        Me.LblDocNoTo.Text = "تا سند"
        '
        'txtDocF
        '
        Me.txtDocF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocF.Location = New System.Drawing.Point(733, 43)
        Me.txtDocF.Name = "txtDocF"
        Me.txtDocF.Size = New System.Drawing.Size(74, 21)
        Me.txtDocF.TabIndex = 60
        Me.txtDocF.Text = "0"
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateTo.Location = New System.Drawing.Point(642, 15)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(30, 13)
        Me.LbtDocDateTo.TabIndex = 59
        Me.LbtDocDateTo.Text = "تا تاریخ"
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Location = New System.Drawing.Point(832, 15)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(31, 13)
        Me.LbtDocDateF.TabIndex = 58
        Me.LbtDocDateF.Text = "از تاریخ"
        '
        'RadSelDocType
        '
        Me.RadSelDocType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadSelDocType.AutoSizeInLayoutControl = True
        Me.RadSelDocType.Location = New System.Drawing.Point(892, 2)
        Me.RadSelDocType.Name = "RadSelDocType"
        Me.RadSelDocType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadSelDocType.Properties.Appearance.Options.UseBackColor = True
        Me.RadSelDocType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadSelDocType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "تاریخ سند"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "شماره سند")})
        Me.RadSelDocType.Size = New System.Drawing.Size(109, 70)
        Me.RadSelDocType.TabIndex = 57
        '
        'Cmdcust
        '
        Me.Cmdcust.Image = CType(resources.GetObject("Cmdcust.Image"), System.Drawing.Image)
        Me.Cmdcust.Location = New System.Drawing.Point(467, 52)
        Me.Cmdcust.Name = "Cmdcust"
        Me.Cmdcust.Size = New System.Drawing.Size(17, 24)
        Me.Cmdcust.TabIndex = 56
        Me.Cmdcust.Visible = False
        '
        '_btnBatch
        '
        Me._btnBatch.Location = New System.Drawing.Point(412, 53)
        Me._btnBatch.Name = "_btnBatch"
        Me._btnBatch.Size = New System.Drawing.Size(53, 24)
        Me._btnBatch.TabIndex = 54
        Me._btnBatch.Text = "Load/Save Batch..."
        Me._btnBatch.Visible = False
        '
        '_btnLoad
        '
        Me._btnLoad.Location = New System.Drawing.Point(325, 52)
        Me._btnLoad.Name = "_btnLoad"
        Me._btnLoad.Size = New System.Drawing.Size(43, 24)
        Me._btnLoad.TabIndex = 52
        Me._btnLoad.Text = "&Load File..."
        Me._btnLoad.Visible = False
        '
        '_btnSave
        '
        Me._btnSave.Location = New System.Drawing.Point(374, 52)
        Me._btnSave.Name = "_btnSave"
        Me._btnSave.Size = New System.Drawing.Size(32, 24)
        Me._btnSave.TabIndex = 53
        Me._btnSave.Text = "&Save File..."
        Me._btnSave.Visible = False
        '
        'ChkComptFlag
        '
        Me.ChkComptFlag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkComptFlag.Location = New System.Drawing.Point(356, 40)
        Me.ChkComptFlag.Name = "ChkComptFlag"
        Me.ChkComptFlag.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkComptFlag.Properties.Appearance.Options.UseFont = True
        Me.ChkComptFlag.Properties.Caption = "فقط کامل نشده ها"
        Me.ChkComptFlag.Size = New System.Drawing.Size(109, 19)
        Me.ChkComptFlag.TabIndex = 51
        Me.ChkComptFlag.Visible = False
        '
        'pop_gcat
        '
        Me.pop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuGoodRecdlv, Me.MnuSel})
        Me.pop_gcat.Name = "pop_gcat"
        Me.pop_gcat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pop_gcat.Size = New System.Drawing.Size(182, 48)
        Me.pop_gcat.Text = "كمكي"
        '
        'MnuGoodRecdlv
        '
        Me.MnuGoodRecdlv.Name = "MnuGoodRecdlv"
        Me.MnuGoodRecdlv.Size = New System.Drawing.Size(181, 22)
        Me.MnuGoodRecdlv.Text = "نمایش سند یافرم ثبتی"
        '
        'MnuSel
        '
        Me.MnuSel.Name = "MnuSel"
        Me.MnuSel.Size = New System.Drawing.Size(181, 22)
        Me.MnuSel.Text = "انتخاب جهت فیلتر"
        '
        'frmDataView
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 424)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اصلاح اسناد"
        CType(Me.EqLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clRowId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clSel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clAutoFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDocStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDocStatusName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Item1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Item2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clAlDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clTotaldocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clStrDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clInsertDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clSystemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clSysDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clOKUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clOKUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDocOpCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clBDocDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDocDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clTotalAccCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clTotalAccDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clAstAccCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clAstAccDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDetailAccCode2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDetailAccDesc2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDetailAccCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDetailAccDesc1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDetailAccCode3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDetailAccDesc3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clArticle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clDebtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clCredPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clidRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_clidAutoDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me._tab.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage1.PerformLayout()
        CType(Me.RdView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkComptFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pop_gcat.ResumeLayout(False)
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
