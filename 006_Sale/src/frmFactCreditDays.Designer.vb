Partial Class frmFactCreditDays
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactCreditDays))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.RecsBtn = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ReposGridRec = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FinancYearCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactNoCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactDateCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.CreDitDaysCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.SaresidDateCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DetailCode1Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DetailDesc1Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DetailCode2Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DetailDesc2Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactPriceCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactPriceBCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactPriceNetCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RecPriceCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BPrice = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.MandePriceCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TakhirTajilCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TakhirTajilPrice = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RCreditDaysCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactTypeCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ChkEdit = New System.Windows.Forms.CheckBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtRecFdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtRecTdate = New System.Windows.Forms.MaskedTextBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GrpDateVosol = New System.Windows.Forms.GroupBox()
        Me.TxtSaleFdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtSaleTdate = New System.Windows.Forms.MaskedTextBox()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.CmdChapAward = New System.Windows.Forms.Button()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.ExpWord = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.SplitMainer = New System.Windows.Forms.SplitContainer()
        Me.ChkSar = New System.Windows.Forms.CheckBox()
        Me.cmdPdf = New System.Windows.Forms.Button()
        Me.ChkDetail = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChkFactsOpen = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTakhir = New System.Windows.Forms.TextBox()
        Me.txtTjil = New System.Windows.Forms.TextBox()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ChkComboVis = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand6 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BDesc = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BPriceSale_B = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand5 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand4 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand7 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReposGridRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GrpDateVosol.SuspendLayout()
        CType(Me.SplitMainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMainer.Panel1.SuspendLayout()
        Me.SplitMainer.Panel2.SuspendLayout()
        Me.SplitMainer.SuspendLayout()
        CType(Me.ChkDetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ChkComboVis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitMain.IsSplitterFixed = True
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Panel1.Controls.Add(Me.MGrid)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitMain.Panel2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Panel2.Controls.Add(Me.ChkEdit)
        Me.SplitMain.Panel2.Controls.Add(Me.Report1)
        Me.SplitMain.Panel2.Controls.Add(Me.ChkBarcode)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitMain.Size = New System.Drawing.Size(881, 566)
        Me.SplitMain.SplitterDistance = 539
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 0
        '
        'MGrid
        '
        Me.MGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MGrid.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.MGrid.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.MGrid.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.MGrid.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.MGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.MGrid.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.MGrid.Location = New System.Drawing.Point(0, 0)
        Me.MGrid.MainView = Me.GV
        Me.MGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.MGrid.Name = "MGrid"
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ReposGridRec})
        Me.MGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MGrid.Size = New System.Drawing.Size(881, 539)
        Me.MGrid.TabIndex = 193
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand6, Me.gridBand3, Me.gridBand1, Me.gridBand2, Me.BDesc, Me.BPriceSale_B, Me.gridBand5, Me.gridBand4, Me.gridBand7})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.RecsBtn, Me.BandedGridColumn1, Me.BandedGridColumn2, Me.FinancYearCol, Me.FactNoCol, Me.FactDateCol, Me.CreDitDaysCol, Me.SaresidDateCol, Me.DetailCode1Col, Me.DetailDesc1Col, Me.DetailCode2Col, Me.DetailDesc2Col, Me.FactPriceCol, Me.FactPriceBCol, Me.FactPriceNetCol, Me.RecPriceCol, Me.MandePriceCol, Me.BPrice, Me.TakhirTajilCol, Me.TakhirTajilPrice, Me.RCreditDaysCol, Me.FactTypeCol})
        Me.GV.GridControl = Me.MGrid
        Me.GV.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, "", Nothing, "")})
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.GV.OptionsCustomization.CustomizationFormSnapMode = CType((((DevExpress.Utils.Controls.SnapMode.OwnerParentEdges Or DevExpress.Utils.Controls.SnapMode.ParentEdges) Or DevExpress.Utils.Controls.SnapMode.OwnerControl) Or DevExpress.Utils.Controls.SnapMode.SnapForms), DevExpress.Utils.Controls.SnapMode)
        Me.GV.OptionsDetail.SmartDetailHeight = True
        Me.GV.OptionsEditForm.EditFormColumnCount = 18
        Me.GV.OptionsEditForm.PopupEditFormWidth = 900
        Me.GV.OptionsPrint.PrintPreview = True
        Me.GV.OptionsPrint.RtfReportHeader = resources.GetString("GV.OptionsPrint.RtfReportHeader")
        Me.GV.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsView.ShowFooter = True
        Me.GV.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
        Me.GV.RowHeight = 30
        '
        'RecsBtn
        '
        Me.RecsBtn.Caption = "..."
        Me.RecsBtn.ColumnEdit = Me.ReposGridRec
        Me.RecsBtn.FieldName = "YTNo"
        Me.RecsBtn.Name = "RecsBtn"
        Me.RecsBtn.Visible = True
        Me.RecsBtn.Width = 34
        '
        'ReposGridRec
        '
        Me.ReposGridRec.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.ReposGridRec.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ReposGridRec.DisplayMember = "YTNo"
        Me.ReposGridRec.KeyMember = "YTNo"
        Me.ReposGridRec.Name = "ReposGridRec"
        Me.ReposGridRec.NullText = ""
        Me.ReposGridRec.PopupView = Me.RepositoryItemGridLookUpEdit1View
        Me.ReposGridRec.ValueMember = "YTNo"
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn8, Me.GridColumn7, Me.GridColumn10, Me.GridColumn13, Me.GridColumn5, Me.GridColumn11, Me.GridColumn12})
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        Me.RepositoryItemGridLookUpEdit1View.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn11, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "رابط"
        Me.GridColumn9.FieldName = "YTNo"
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "نوع"
        Me.GridColumn1.FieldName = "DevName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "شماره"
        Me.GridColumn2.DisplayFormat.FormatString = "N0"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "ReceiveNo"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "تاریخ دریافت"
        Me.GridColumn3.FieldName = "StrReceiveDate"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "شماره حساب"
        Me.GridColumn8.FieldName = "Account"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 3
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "شماره چک / واریزی"
        Me.GridColumn7.FieldName = "CheqNo"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "تاریخ چک / دریافتی"
        Me.GridColumn10.FieldName = "StrCheqDate"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 5
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "تآخیر / تعجیل"
        Me.GridColumn13.FieldName = "CreditDays"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 6
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "مبلغ"
        Me.GridColumn5.DisplayFormat.FormatString = "N0"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "RowPrice"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 7
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "تاریخ دریافت عددی"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn11.FieldName = "ReciveDate"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "تاریخ چک عددی"
        Me.GridColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn12.FieldName = "CheqDate"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        '
        'FinancYearCol
        '
        Me.FinancYearCol.Caption = "سال"
        Me.FinancYearCol.FieldName = "FinancYear"
        Me.FinancYearCol.Name = "FinancYearCol"
        Me.FinancYearCol.OptionsColumn.AllowEdit = False
        Me.FinancYearCol.OptionsEditForm.VisibleIndex = 1
        Me.FinancYearCol.Visible = True
        Me.FinancYearCol.Width = 37
        '
        'FactNoCol
        '
        Me.FactNoCol.Caption = "شماره"
        Me.FactNoCol.DisplayFormat.FormatString = "N0"
        Me.FactNoCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.FactNoCol.FieldName = "FactNo"
        Me.FactNoCol.Name = "FactNoCol"
        Me.FactNoCol.OptionsColumn.AllowEdit = False
        Me.FactNoCol.OptionsEditForm.VisibleIndex = 2
        Me.FactNoCol.Visible = True
        Me.FactNoCol.Width = 67
        '
        'FactDateCol
        '
        Me.FactDateCol.Caption = "تاریخ"
        Me.FactDateCol.FieldName = "StrDate"
        Me.FactDateCol.Name = "FactDateCol"
        Me.FactDateCol.OptionsColumn.AllowEdit = False
        Me.FactDateCol.OptionsEditForm.VisibleIndex = 3
        Me.FactDateCol.Visible = True
        Me.FactDateCol.Width = 59
        '
        'CreDitDaysCol
        '
        Me.CreDitDaysCol.Caption = "مدت"
        Me.CreDitDaysCol.DisplayFormat.FormatString = "N0"
        Me.CreDitDaysCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CreDitDaysCol.FieldName = "creditDays"
        Me.CreDitDaysCol.Name = "CreDitDaysCol"
        Me.CreDitDaysCol.OptionsEditForm.VisibleIndex = 4
        Me.CreDitDaysCol.Visible = True
        Me.CreDitDaysCol.Width = 41
        '
        'SaresidDateCol
        '
        Me.SaresidDateCol.Caption = "سررسید"
        Me.SaresidDateCol.FieldName = "SaresidDateStr"
        Me.SaresidDateCol.Name = "SaresidDateCol"
        Me.SaresidDateCol.OptionsColumn.AllowEdit = False
        Me.SaresidDateCol.OptionsEditForm.VisibleIndex = 5
        Me.SaresidDateCol.Visible = True
        Me.SaresidDateCol.Width = 114
        '
        'DetailCode1Col
        '
        Me.DetailCode1Col.Caption = "کد"
        Me.DetailCode1Col.FieldName = "DetailCode1"
        Me.DetailCode1Col.Name = "DetailCode1Col"
        Me.DetailCode1Col.OptionsColumn.AllowEdit = False
        Me.DetailCode1Col.OptionsEditForm.VisibleIndex = 6
        Me.DetailCode1Col.Visible = True
        Me.DetailCode1Col.Width = 99
        '
        'DetailDesc1Col
        '
        Me.DetailDesc1Col.AppearanceCell.Options.UseTextOptions = True
        Me.DetailDesc1Col.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.DetailDesc1Col.Caption = "شرح"
        Me.DetailDesc1Col.FieldName = "DetailDesc1"
        Me.DetailDesc1Col.Name = "DetailDesc1Col"
        Me.DetailDesc1Col.OptionsColumn.AllowEdit = False
        Me.DetailDesc1Col.OptionsEditForm.VisibleIndex = 7
        Me.DetailDesc1Col.Visible = True
        Me.DetailDesc1Col.Width = 225
        '
        'DetailCode2Col
        '
        Me.DetailCode2Col.Caption = "کد"
        Me.DetailCode2Col.FieldName = "DetailCode2"
        Me.DetailCode2Col.Name = "DetailCode2Col"
        Me.DetailCode2Col.OptionsColumn.AllowEdit = False
        Me.DetailCode2Col.OptionsEditForm.VisibleIndex = 8
        Me.DetailCode2Col.Visible = True
        Me.DetailCode2Col.Width = 58
        '
        'DetailDesc2Col
        '
        Me.DetailDesc2Col.AppearanceCell.Options.UseTextOptions = True
        Me.DetailDesc2Col.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.DetailDesc2Col.Caption = "شرح"
        Me.DetailDesc2Col.FieldName = "DetailDesc2"
        Me.DetailDesc2Col.Name = "DetailDesc2Col"
        Me.DetailDesc2Col.OptionsColumn.AllowEdit = False
        Me.DetailDesc2Col.OptionsEditForm.VisibleIndex = 9
        Me.DetailDesc2Col.Visible = True
        Me.DetailDesc2Col.Width = 122
        '
        'FactPriceCol
        '
        Me.FactPriceCol.Caption = "مبلغ"
        Me.FactPriceCol.DisplayFormat.FormatString = "N0"
        Me.FactPriceCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.FactPriceCol.FieldName = "FactPrice"
        Me.FactPriceCol.Name = "FactPriceCol"
        Me.FactPriceCol.OptionsColumn.AllowEdit = False
        Me.FactPriceCol.OptionsEditForm.VisibleIndex = 10
        Me.FactPriceCol.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FactPrice", "{0:N0}")})
        Me.FactPriceCol.Visible = True
        Me.FactPriceCol.Width = 94
        '
        'FactPriceBCol
        '
        Me.FactPriceBCol.Caption = "مرجوعی"
        Me.FactPriceBCol.DisplayFormat.FormatString = "N0"
        Me.FactPriceBCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.FactPriceBCol.FieldName = "FactpriceB"
        Me.FactPriceBCol.Name = "FactPriceBCol"
        Me.FactPriceBCol.OptionsColumn.AllowEdit = False
        Me.FactPriceBCol.OptionsEditForm.VisibleIndex = 11
        Me.FactPriceBCol.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FactpriceB", "{0:N0}")})
        Me.FactPriceBCol.Visible = True
        Me.FactPriceBCol.Width = 97
        '
        'FactPriceNetCol
        '
        Me.FactPriceNetCol.Caption = "خالص"
        Me.FactPriceNetCol.DisplayFormat.FormatString = "N0"
        Me.FactPriceNetCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.FactPriceNetCol.FieldName = "FactPriceNet"
        Me.FactPriceNetCol.Name = "FactPriceNetCol"
        Me.FactPriceNetCol.OptionsColumn.AllowEdit = False
        Me.FactPriceNetCol.OptionsEditForm.VisibleIndex = 12
        Me.FactPriceNetCol.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FactPriceNet", "{0:N0}")})
        Me.FactPriceNetCol.Visible = True
        Me.FactPriceNetCol.Width = 90
        '
        'RecPriceCol
        '
        Me.RecPriceCol.Caption = "دریافتی"
        Me.RecPriceCol.DisplayFormat.FormatString = "N0"
        Me.RecPriceCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RecPriceCol.FieldName = "RecPrice"
        Me.RecPriceCol.Name = "RecPriceCol"
        Me.RecPriceCol.OptionsEditForm.VisibleIndex = 13
        Me.RecPriceCol.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "RecPrice", "{0:N0}")})
        Me.RecPriceCol.Visible = True
        Me.RecPriceCol.Width = 86
        '
        'BPrice
        '
        Me.BPrice.Caption = "واخواست"
        Me.BPrice.DisplayFormat.FormatString = "N0"
        Me.BPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BPrice.FieldName = "BPrice"
        Me.BPrice.Name = "BPrice"
        Me.BPrice.OptionsColumn.AllowEdit = False
        Me.BPrice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "BPrice", "{0:N0}")})
        Me.BPrice.Visible = True
        Me.BPrice.Width = 63
        '
        'MandePriceCol
        '
        Me.MandePriceCol.Caption = " مانده"
        Me.MandePriceCol.DisplayFormat.FormatString = "N0"
        Me.MandePriceCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.MandePriceCol.FieldName = "MandehPrice"
        Me.MandePriceCol.Name = "MandePriceCol"
        Me.MandePriceCol.OptionsEditForm.VisibleIndex = 14
        Me.MandePriceCol.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "MandehPrice", "{0:N0}")})
        Me.MandePriceCol.Visible = True
        Me.MandePriceCol.Width = 102
        '
        'TakhirTajilCol
        '
        Me.TakhirTajilCol.Caption = "روز"
        Me.TakhirTajilCol.DisplayFormat.FormatString = "N0"
        Me.TakhirTajilCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TakhirTajilCol.FieldName = "TakhirDays"
        Me.TakhirTajilCol.Name = "TakhirTajilCol"
        Me.TakhirTajilCol.OptionsColumn.AllowEdit = False
        Me.TakhirTajilCol.OptionsEditForm.VisibleIndex = 15
        Me.TakhirTajilCol.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TakhirDays", "{0:N0}")})
        Me.TakhirTajilCol.Visible = True
        Me.TakhirTajilCol.Width = 52
        '
        'TakhirTajilPrice
        '
        Me.TakhirTajilPrice.AppearanceCell.Options.UseTextOptions = True
        Me.TakhirTajilPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TakhirTajilPrice.Caption = "مبلغ "
        Me.TakhirTajilPrice.DisplayFormat.FormatString = "N0"
        Me.TakhirTajilPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TakhirTajilPrice.FieldName = "TakhirTajilPrice"
        Me.TakhirTajilPrice.Name = "TakhirTajilPrice"
        Me.TakhirTajilPrice.OptionsColumn.AllowEdit = False
        Me.TakhirTajilPrice.OptionsEditForm.VisibleIndex = 16
        Me.TakhirTajilPrice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TakhirTajilPrice", "{0:N0}")})
        Me.TakhirTajilPrice.Visible = True
        Me.TakhirTajilPrice.Width = 97
        '
        'RCreditDaysCol
        '
        Me.RCreditDaysCol.Caption = "مدت دریافت"
        Me.RCreditDaysCol.DisplayFormat.FormatString = "N0"
        Me.RCreditDaysCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RCreditDaysCol.FieldName = "RCreditDays"
        Me.RCreditDaysCol.Name = "RCreditDaysCol"
        Me.RCreditDaysCol.OptionsColumn.AllowEdit = False
        Me.RCreditDaysCol.OptionsEditForm.VisibleIndex = 17
        '
        'FactTypeCol
        '
        Me.FactTypeCol.Caption = "نوع فاکتور"
        Me.FactTypeCol.FieldName = "FactType"
        Me.FactTypeCol.Name = "FactTypeCol"
        Me.FactTypeCol.OptionsColumn.AllowEdit = False
        Me.FactTypeCol.OptionsEditForm.VisibleIndex = 18
        '
        'ChkEdit
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ChkEdit, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkEdit.BackColor = System.Drawing.Color.Transparent
        Me.ChkEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkEdit.Location = New System.Drawing.Point(81, 3)
        Me.ChkEdit.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkEdit.Name = "ChkEdit"
        Me.ChkEdit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkEdit.Size = New System.Drawing.Size(131, 20)
        Me.ChkEdit.TabIndex = 75
        Me.ChkEdit.Text = "تغییر اطلاعات"
        Me.ChkEdit.UseVisualStyleBackColor = False
        '
        'Report1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Report1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(1062, 92)
        Me.Report1.Margin = New System.Windows.Forms.Padding(2)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 70
        Me.Report1.Tag = "No"
        '
        'ChkBarcode
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ChkBarcode, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkBarcode.BackColor = System.Drawing.Color.Transparent
        Me.ChkBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkBarcode.Checked = True
        Me.ChkBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBarcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkBarcode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkBarcode.Location = New System.Drawing.Point(369, 3)
        Me.ChkBarcode.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(131, 20)
        Me.ChkBarcode.TabIndex = 74
        Me.ChkBarcode.Text = "نمایش شروط"
        Me.ChkBarcode.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox1.Controls.Add(Me.TxtRecFdate)
        Me.GroupBox1.Controls.Add(Me.TxtRecTdate)
        Me.GroupBox1.Controls.Add(Me.LabelControl1)
        Me.GroupBox1.Controls.Add(Me.LabelControl2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 365)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(323, 39)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تاریخ وصول"
        Me.GroupBox1.Visible = False
        '
        'TxtRecFdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtRecFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtRecFdate.AllowPromptAsInput = False
        Me.TxtRecFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRecFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRecFdate.Location = New System.Drawing.Point(196, 12)
        Me.TxtRecFdate.Mask = "####/##/##"
        Me.TxtRecFdate.Name = "TxtRecFdate"
        Me.TxtRecFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRecFdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtRecFdate.TabIndex = 59
        Me.TxtRecFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.TxtRecFdate.Visible = False
        '
        'TxtRecTdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtRecTdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtRecTdate.AllowPromptAsInput = False
        Me.TxtRecTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRecTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRecTdate.Location = New System.Drawing.Point(73, 13)
        Me.TxtRecTdate.Mask = "####/##/##"
        Me.TxtRecTdate.Name = "TxtRecTdate"
        Me.TxtRecTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRecTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtRecTdate.TabIndex = 61
        Me.TxtRecTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.TxtRecTdate.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(276, 16)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 58
        Me.LabelControl1.Text = "از تاریخ "
        Me.LabelControl1.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(153, 17)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl2.TabIndex = 60
        Me.LabelControl2.Text = "تا تاریخ"
        Me.LabelControl2.Visible = False
        '
        'GrpDateVosol
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GrpDateVosol, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GrpDateVosol.Controls.Add(Me.TxtSaleFdate)
        Me.GrpDateVosol.Controls.Add(Me.TxtSaleTdate)
        Me.GrpDateVosol.Controls.Add(Me.LbtDocDateF)
        Me.GrpDateVosol.Controls.Add(Me.LbtDocDateTo)
        Me.GrpDateVosol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpDateVosol.Location = New System.Drawing.Point(9, 122)
        Me.GrpDateVosol.Name = "GrpDateVosol"
        Me.GrpDateVosol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDateVosol.Size = New System.Drawing.Size(323, 85)
        Me.GrpDateVosol.TabIndex = 85
        Me.GrpDateVosol.TabStop = False
        Me.GrpDateVosol.Text = "تاریخ فروش"
        '
        'TxtSaleFdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtSaleFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtSaleFdate.AllowPromptAsInput = False
        Me.TxtSaleFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSaleFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaleFdate.Location = New System.Drawing.Point(187, 20)
        Me.TxtSaleFdate.Mask = "####/##/##"
        Me.TxtSaleFdate.Name = "TxtSaleFdate"
        Me.TxtSaleFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSaleFdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtSaleFdate.TabIndex = 59
        Me.TxtSaleFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtSaleTdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtSaleTdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtSaleTdate.AllowPromptAsInput = False
        Me.TxtSaleTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSaleTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaleTdate.Location = New System.Drawing.Point(11, 21)
        Me.TxtSaleTdate.Mask = "####/##/##"
        Me.TxtSaleTdate.Name = "TxtSaleTdate"
        Me.TxtSaleTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSaleTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtSaleTdate.TabIndex = 61
        Me.TxtSaleTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateF.Appearance.Options.UseBackColor = True
        Me.LbtDocDateF.Appearance.Options.UseFont = True
        Me.LbtDocDateF.Location = New System.Drawing.Point(276, 24)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(41, 13)
        Me.LbtDocDateF.TabIndex = 58
        Me.LbtDocDateF.Text = "از تاریخ "
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateTo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateTo.Appearance.Options.UseBackColor = True
        Me.LbtDocDateTo.Appearance.Options.UseFont = True
        Me.LbtDocDateTo.Location = New System.Drawing.Point(103, 25)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(37, 13)
        Me.LbtDocDateTo.TabIndex = 60
        Me.LbtDocDateTo.Text = "تا تاریخ"
        '
        'CmdChapAward
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdChapAward, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdChapAward.BackColor = System.Drawing.SystemColors.Control
        Me.CmdChapAward.Enabled = False
        Me.CmdChapAward.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdChapAward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChapAward.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdChapAward.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdChapAward.Image = CType(resources.GetObject("CmdChapAward.Image"), System.Drawing.Image)
        Me.CmdChapAward.Location = New System.Drawing.Point(183, 401)
        Me.CmdChapAward.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdChapAward.Name = "CmdChapAward"
        Me.CmdChapAward.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdChapAward.Size = New System.Drawing.Size(55, 32)
        Me.CmdChapAward.TabIndex = 71
        Me.DefaultToolTipController1.SetToolTip(Me.CmdChapAward, "چاپ جوایز")
        Me.CmdChapAward.UseVisualStyleBackColor = False
        Me.CmdChapAward.Visible = False
        '
        'cmdChap
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdChap, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChap.Enabled = False
        Me.cmdChap.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdChap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Image = CType(resources.GetObject("cmdChap.Image"), System.Drawing.Image)
        Me.cmdChap.Location = New System.Drawing.Point(249, 401)
        Me.cmdChap.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(55, 32)
        Me.cmdChap.TabIndex = 69
        Me.DefaultToolTipController1.SetToolTip(Me.cmdChap, "چاپ فرم")
        Me.cmdChap.UseVisualStyleBackColor = False
        Me.cmdChap.Visible = False
        '
        'ExpWord
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ExpWord, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ExpWord.BackColor = System.Drawing.SystemColors.Control
        Me.ExpWord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExpWord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpWord.Image = CType(resources.GetObject("ExpWord.Image"), System.Drawing.Image)
        Me.ExpWord.Location = New System.Drawing.Point(97, 442)
        Me.ExpWord.Name = "ExpWord"
        Me.ExpWord.Size = New System.Drawing.Size(55, 32)
        Me.ExpWord.TabIndex = 68
        Me.ExpWord.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ExpExcel, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(158, 442)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(55, 32)
        Me.ExpExcel.TabIndex = 67
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(264, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = ":  شعبه"
        '
        'CmdRet
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdRet, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(9, 316)
        Me.CmdRet.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(97, 43)
        Me.CmdRet.TabIndex = 9
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Command2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(36, 442)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(55, 32)
        Me.Command2.TabIndex = 6
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SplitMainer
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMainer, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitMainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitMainer.Name = "SplitMainer"
        '
        'SplitMainer.Panel1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMainer.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMainer.Panel1.Controls.Add(Me.SplitMain)
        Me.SplitMainer.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitMainer.Panel2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMainer.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMainer.Panel2.Controls.Add(Me.ChkSar)
        Me.SplitMainer.Panel2.Controls.Add(Me.cmdPdf)
        Me.SplitMainer.Panel2.Controls.Add(Me.ChkDetail)
        Me.SplitMainer.Panel2.Controls.Add(Me.Label3)
        Me.SplitMainer.Panel2.Controls.Add(Me.ChkFactsOpen)
        Me.SplitMainer.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitMainer.Panel2.Controls.Add(Me.ChkComboVis)
        Me.SplitMainer.Panel2.Controls.Add(Me.Label2)
        Me.SplitMainer.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitMainer.Panel2.Controls.Add(Me.ChkComboInv)
        Me.SplitMainer.Panel2.Controls.Add(Me.GrpDateVosol)
        Me.SplitMainer.Panel2.Controls.Add(Me.CmdChapAward)
        Me.SplitMainer.Panel2.Controls.Add(Me.Command2)
        Me.SplitMainer.Panel2.Controls.Add(Me.cmdChap)
        Me.SplitMainer.Panel2.Controls.Add(Me.ExpWord)
        Me.SplitMainer.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitMainer.Panel2.Controls.Add(Me.Label6)
        Me.SplitMainer.Panel2.Controls.Add(Me.CmdRet)
        Me.SplitMainer.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitMainer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitMainer.Size = New System.Drawing.Size(1289, 566)
        Me.SplitMainer.SplitterDistance = 881
        Me.SplitMainer.TabIndex = 1
        '
        'ChkSar
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ChkSar, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkSar.BackColor = System.Drawing.Color.Transparent
        Me.ChkSar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkSar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkSar.ForeColor = System.Drawing.Color.Black
        Me.ChkSar.Location = New System.Drawing.Point(118, 340)
        Me.ChkSar.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkSar.Name = "ChkSar"
        Me.ChkSar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSar.Size = New System.Drawing.Size(214, 20)
        Me.ChkSar.TabIndex = 97
        Me.ChkSar.Text = "فقط فاکتورهای سررسید شده"
        Me.ChkSar.UseVisualStyleBackColor = False
        '
        'cmdPdf
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdPdf, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdPdf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPdf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPdf.Image = CType(resources.GetObject("cmdPdf.Image"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(218, 442)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(55, 32)
        Me.cmdPdf.TabIndex = 96
        Me.DefaultToolTipController1.SetTitle(Me.cmdPdf, "pdf")
        Me.DefaultToolTipController1.SetToolTip(Me.cmdPdf, "pdf")
        Me.cmdPdf.UseVisualStyleBackColor = False
        '
        'ChkDetail
        '
        Me.ChkDetail.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkDetail.EditValue = ""
        Me.ChkDetail.Location = New System.Drawing.Point(9, 88)
        Me.ChkDetail.Name = "ChkDetail"
        Me.ChkDetail.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkDetail.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.ChkDetail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkDetail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.ChkDetail.Properties.DisplayMember = "InvName"
        Me.ChkDetail.Properties.NullText = "[لیست خالی]"
        Me.ChkDetail.Properties.ValueMember = "InvCode"
        Me.ChkDetail.Size = New System.Drawing.Size(249, 22)
        Me.ChkDetail.TabIndex = 95
        Me.ChkDetail.ToolTip = "انتخاب یک مشتری برای همه لیست خالی باشد"
        Me.ChkDetail.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkDetail.ToolTipTitle = "مشتریان"
        '
        'Label3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(264, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = ": مشتری"
        '
        'ChkFactsOpen
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ChkFactsOpen, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkFactsOpen.BackColor = System.Drawing.Color.Transparent
        Me.ChkFactsOpen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkFactsOpen.Checked = True
        Me.ChkFactsOpen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFactsOpen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkFactsOpen.ForeColor = System.Drawing.Color.Black
        Me.ChkFactsOpen.Location = New System.Drawing.Point(175, 316)
        Me.ChkFactsOpen.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkFactsOpen.Name = "ChkFactsOpen"
        Me.ChkFactsOpen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkFactsOpen.Size = New System.Drawing.Size(157, 20)
        Me.ChkFactsOpen.TabIndex = 91
        Me.ChkFactsOpen.Text = "فقط فاکتورهای باز"
        Me.ChkFactsOpen.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox2.Controls.Add(Me.LabelControl6)
        Me.GroupBox2.Controls.Add(Me.LabelControl5)
        Me.GroupBox2.Controls.Add(Me.txtTakhir)
        Me.GroupBox2.Controls.Add(Me.txtTjil)
        Me.GroupBox2.Controls.Add(Me.LabelControl3)
        Me.GroupBox2.Controls.Add(Me.LabelControl4)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 220)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(323, 85)
        Me.GroupBox2.TabIndex = 90
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "درصد تاخیر و تعجیل فاکتورها"
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(27, 25)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl6.TabIndex = 64
        Me.LabelControl6.Text = "%"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(183, 25)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl5.TabIndex = 63
        Me.LabelControl5.Text = "%"
        '
        'txtTakhir
        '
        Me.txtTakhir.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTakhir, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTakhir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTakhir.BackColor = System.Drawing.Color.White
        Me.txtTakhir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakhir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTakhir.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakhir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTakhir.Location = New System.Drawing.Point(50, 24)
        Me.txtTakhir.MaxLength = 0
        Me.txtTakhir.Name = "txtTakhir"
        Me.txtTakhir.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTakhir.Size = New System.Drawing.Size(48, 20)
        Me.txtTakhir.TabIndex = 62
        Me.txtTakhir.TabStop = False
        Me.txtTakhir.Text = "3"
        Me.txtTakhir.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTjil
        '
        Me.txtTjil.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTjil, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTjil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTjil.BackColor = System.Drawing.Color.White
        Me.txtTjil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTjil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTjil.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTjil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTjil.Location = New System.Drawing.Point(203, 24)
        Me.txtTjil.MaxLength = 0
        Me.txtTjil.Name = "txtTjil"
        Me.txtTjil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTjil.Size = New System.Drawing.Size(48, 20)
        Me.txtTjil.TabIndex = 61
        Me.txtTjil.TabStop = False
        Me.txtTjil.Text = "2"
        Me.txtTjil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(256, 25)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl3.TabIndex = 58
        Me.LabelControl3.Text = "درصد تعجیل"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(108, 25)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl4.TabIndex = 60
        Me.LabelControl4.Text = "در صد تاخیر"
        '
        'ChkComboVis
        '
        Me.ChkComboVis.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboVis.EditValue = "[خالی]"
        Me.ChkComboVis.Location = New System.Drawing.Point(9, 50)
        Me.ChkComboVis.Name = "ChkComboVis"
        Me.ChkComboVis.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboVis.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.ChkComboVis.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboVis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown, "انتخاب", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.ChkComboVis.Properties.DisplayMember = "InvName"
        Me.ChkComboVis.Properties.NullText = "[لیست خالی]"
        Me.ChkComboVis.Properties.ValueMember = "InvCode"
        Me.ChkComboVis.Size = New System.Drawing.Size(249, 22)
        Me.ChkComboVis.TabIndex = 89
        Me.ChkComboVis.ToolTip = "نمایش یک ویزیتور برای همه لیست خالی باشد"
        Me.ChkComboVis.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboVis.ToolTipTitle = "ویزیتورها"
        '
        'Label2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(264, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = ": ویزیتور"
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = "نمایش مراکز"
        Me.ChkComboInv.Location = New System.Drawing.Point(9, 12)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = True
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(249, 22)
        ToolTipTitleItem1.Text = "توجه!!!"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "لیست شعب بر اساس دسترسی طبقات تفصیل توسط مدیر سیستم  در سیستم پیکربندی تعیین می" &
    "گردد در صورت مشکل با مدیر سیستم هماهنگ شود"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 87
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.GroupPanelText = "جمع"
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "کدشعبه"
        Me.BandedGridColumn1.FieldName = "InvCode"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 39
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "نام شعبه"
        Me.BandedGridColumn2.FieldName = "InvName"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 47
        '
        'gridBand6
        '
        Me.gridBand6.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gridBand6.AppearanceHeader.Options.UseFont = True
        Me.gridBand6.Caption = "جزء"
        Me.gridBand6.Columns.Add(Me.RecsBtn)
        Me.gridBand6.Name = "gridBand6"
        Me.gridBand6.OptionsBand.FixedWidth = True
        Me.gridBand6.VisibleIndex = 0
        Me.gridBand6.Width = 34
        '
        'gridBand3
        '
        Me.gridBand3.Caption = "فاکتور"
        Me.gridBand3.Columns.Add(Me.BandedGridColumn1)
        Me.gridBand3.Columns.Add(Me.BandedGridColumn2)
        Me.gridBand3.Columns.Add(Me.FinancYearCol)
        Me.gridBand3.Columns.Add(Me.FactNoCol)
        Me.gridBand3.Columns.Add(Me.FactDateCol)
        Me.gridBand3.Columns.Add(Me.CreDitDaysCol)
        Me.gridBand3.Columns.Add(Me.SaresidDateCol)
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.OptionsBand.FixedWidth = True
        Me.gridBand3.VisibleIndex = 1
        Me.gridBand3.Width = 404
        '
        'gridBand1
        '
        Me.gridBand1.Caption = "مشتری"
        Me.gridBand1.Columns.Add(Me.DetailCode1Col)
        Me.gridBand1.Columns.Add(Me.DetailDesc1Col)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.OptionsBand.FixedWidth = True
        Me.gridBand1.VisibleIndex = 2
        Me.gridBand1.Width = 324
        '
        'gridBand2
        '
        Me.gridBand2.Caption = "ویزیتور"
        Me.gridBand2.Columns.Add(Me.DetailCode2Col)
        Me.gridBand2.Columns.Add(Me.DetailDesc2Col)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.OptionsBand.FixedWidth = True
        Me.gridBand2.VisibleIndex = 3
        Me.gridBand2.Width = 180
        '
        'BDesc
        '
        Me.BDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.BDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BDesc.Caption = "مبلغ فاکتور"
        Me.BDesc.Columns.Add(Me.FactPriceCol)
        Me.BDesc.Columns.Add(Me.FactPriceBCol)
        Me.BDesc.Columns.Add(Me.FactPriceNetCol)
        Me.BDesc.Name = "BDesc"
        Me.BDesc.OptionsBand.FixedWidth = True
        Me.BDesc.VisibleIndex = 4
        Me.BDesc.Width = 281
        '
        'BPriceSale_B
        '
        Me.BPriceSale_B.AppearanceHeader.Options.UseTextOptions = True
        Me.BPriceSale_B.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BPriceSale_B.Caption = "مبلغ دریافتی"
        Me.BPriceSale_B.Columns.Add(Me.RecPriceCol)
        Me.BPriceSale_B.Columns.Add(Me.BPrice)
        Me.BPriceSale_B.Name = "BPriceSale_B"
        Me.BPriceSale_B.OptionsBand.FixedWidth = True
        Me.BPriceSale_B.VisibleIndex = 5
        Me.BPriceSale_B.Width = 149
        '
        'gridBand5
        '
        Me.gridBand5.Caption = "مبلغ مانده"
        Me.gridBand5.Columns.Add(Me.MandePriceCol)
        Me.gridBand5.Name = "gridBand5"
        Me.gridBand5.OptionsBand.FixedWidth = True
        Me.gridBand5.VisibleIndex = 6
        Me.gridBand5.Width = 102
        '
        'gridBand4
        '
        Me.gridBand4.Caption = "وضعیت"
        Me.gridBand4.Columns.Add(Me.TakhirTajilCol)
        Me.gridBand4.Name = "gridBand4"
        Me.gridBand4.OptionsBand.FixedWidth = True
        Me.gridBand4.VisibleIndex = 7
        Me.gridBand4.Width = 52
        '
        'gridBand7
        '
        Me.gridBand7.Caption = "پاداش و جریمه"
        Me.gridBand7.Columns.Add(Me.TakhirTajilPrice)
        Me.gridBand7.Name = "gridBand7"
        Me.gridBand7.OptionsBand.FixedWidth = True
        Me.gridBand7.VisibleIndex = 8
        Me.gridBand7.Width = 97
        '
        'frmFactCreditDays
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1289, 566)
        Me.Controls.Add(Me.SplitMainer)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmFactCreditDays"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "وضعیت فاکتورها"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReposGridRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpDateVosol.ResumeLayout(False)
        Me.GrpDateVosol.PerformLayout()
        Me.SplitMainer.Panel1.ResumeLayout(False)
        Me.SplitMainer.Panel2.ResumeLayout(False)
        Me.SplitMainer.Panel2.PerformLayout()
        CType(Me.SplitMainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMainer.ResumeLayout(False)
        CType(Me.ChkDetail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ChkComboVis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
