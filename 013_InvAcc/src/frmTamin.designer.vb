Partial Class frmTamin
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTamin))
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions2 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.GridArch = New DevExpress.XtraGrid.GridControl()
        Me.GvArch = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn0 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn18 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn19 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TileViewColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn14 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn16 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridSale = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridsaleLookUp = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridBuy = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridBuyLookUp = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridVerify = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemMemoExEditCheq = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit()
        Me.CmdExpArch = New System.Windows.Forms.Button()
        Me.CmdApplyFeeTakh = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmdChapAward = New System.Windows.Forms.Button()
        Me.CmbTakhFeeType = New System.Windows.Forms.ComboBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.ExpWord = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbAward = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbFeeType = New System.Windows.Forms.ComboBox()
        Me.WindowsUIButtonPanel1 = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.GrpDoc = New System.Windows.Forms.GroupBox()
        Me.TxtDoc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmdDocIns = New System.Windows.Forms.Button()
        Me.CmdDocDel = New System.Windows.Forms.Button()
        Me.chkAutoDoc = New System.Windows.Forms.CheckBox()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CMbMonth = New System.Windows.Forms.ComboBox()
        Me.txtFinancyear = New System.Windows.Forms.TextBox()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BDesc = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand4 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand5 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BPriceSale_B = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BMarginPer = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand6 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.GridArch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GvArch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridsaleLookUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBuyLookUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridVerify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoExEditCheq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowsUIButtonPanel1.SuspendLayout()
        Me.GrpDoc.SuspendLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Panel1.Controls.Add(Me.GridArch)
        Me.SplitMain.Panel1.Controls.Add(Me.MGrid)
        '
        'SplitMain.Panel2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Panel2.Controls.Add(Me.CmdExpArch)
        Me.SplitMain.Panel2.Controls.Add(Me.CmdApplyFeeTakh)
        Me.SplitMain.Panel2.Controls.Add(Me.Label5)
        Me.SplitMain.Panel2.Controls.Add(Me.CmdChapAward)
        Me.SplitMain.Panel2.Controls.Add(Me.CmbTakhFeeType)
        Me.SplitMain.Panel2.Controls.Add(Me.Report1)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdChap)
        Me.SplitMain.Panel2.Controls.Add(Me.ExpWord)
        Me.SplitMain.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitMain.Panel2.Controls.Add(Me.Label3)
        Me.SplitMain.Panel2.Controls.Add(Me.CmbAward)
        Me.SplitMain.Panel2.Controls.Add(Me.Label2)
        Me.SplitMain.Panel2.Controls.Add(Me.CmbFeeType)
        Me.SplitMain.Panel2.Controls.Add(Me.WindowsUIButtonPanel1)
        Me.SplitMain.Panel2.Controls.Add(Me.TxtTdate)
        Me.SplitMain.Panel2.Controls.Add(Me.TxtFdate)
        Me.SplitMain.Panel2.Controls.Add(Me.LbtDocDateF)
        Me.SplitMain.Panel2.Controls.Add(Me.LbtDocDateTo)
        Me.SplitMain.Panel2.Controls.Add(Me.Label6)
        Me.SplitMain.Panel2.Controls.Add(Me.CMbMonth)
        Me.SplitMain.Panel2.Controls.Add(Me.txtFinancyear)
        Me.SplitMain.Panel2.Controls.Add(Me.CmbCompany)
        Me.SplitMain.Panel2.Controls.Add(Me.Label4)
        Me.SplitMain.Panel2.Controls.Add(Me.Label1)
        Me.SplitMain.Panel2.Controls.Add(Me.CmdRet)
        Me.SplitMain.Panel2.Controls.Add(Me.Command2)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdSave)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdNew)
        Me.SplitMain.Size = New System.Drawing.Size(1231, 661)
        Me.SplitMain.SplitterDistance = 496
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 0
        '
        'GridArch
        '
        Me.GridArch.Location = New System.Drawing.Point(439, 200)
        Me.GridArch.MainView = Me.GvArch
        Me.GridArch.Name = "GridArch"
        Me.GridArch.Size = New System.Drawing.Size(144, 80)
        Me.GridArch.TabIndex = 194
        Me.GridArch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GvArch})
        Me.GridArch.Visible = False
        '
        'GvArch
        '
        Me.GvArch.GridControl = Me.GridArch
        Me.GvArch.Name = "GvArch"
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
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.GridSale, Me.GridBuy, Me.GridVerify, Me.RepositoryItemMemoExEditCheq, Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3})
        Me.MGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MGrid.Size = New System.Drawing.Size(1231, 496)
        Me.MGrid.TabIndex = 193
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand3, Me.BDesc, Me.gridBand4, Me.gridBand5, Me.BPriceSale_B, Me.BMarginPer, Me.gridBand1, Me.gridBand2, Me.gridBand6})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.BandedGridColumn3, Me.BandedGridColumn4, Me.TileViewColumn0, Me.TileViewColumn1, Me.TileViewColumn2, Me.TileViewColumn3, Me.BandedGridColumn6, Me.BandedGridColumn5, Me.BandedGridColumn7, Me.BandedGridColumn8, Me.TileViewColumn17, Me.TileViewColumn4, Me.TileViewColumn18, Me.TileViewColumn19, Me.TileViewColumn6, Me.TileViewColumn5, Me.TileViewColumn7, Me.TileViewColumn8, Me.BandedGridColumn1, Me.TileViewColumn9, Me.TileViewColumn10, Me.BandedGridColumn2, Me.TileViewColumn11, Me.TileViewColumn15, Me.BandedGridColumn9, Me.TileViewColumn12, Me.TileViewColumn13, Me.TileViewColumn14, Me.TileViewColumn16, Me.BandedGridColumn10})
        Me.GV.GridControl = Me.MGrid
        Me.GV.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Custom, "EstemhalPrice/SalePrice", Me.TileViewColumn16, "")})
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.None
        Me.GV.OptionsDetail.SmartDetailHeight = True
        Me.GV.OptionsPrint.AllowMultilineHeaders = True
        Me.GV.OptionsPrint.PrintPreview = True
        Me.GV.OptionsPrint.RtfReportFooter = resources.GetString("GV.OptionsPrint.RtfReportFooter")
        Me.GV.OptionsPrint.RtfReportHeader = resources.GetString("GV.OptionsPrint.RtfReportHeader")
        Me.GV.OptionsView.ColumnAutoWidth = True
        Me.GV.OptionsView.ShowFooter = True
        Me.GV.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
        Me.GV.RowHeight = 30
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.Caption = "ازتاریخ"
        Me.BandedGridColumn3.FieldName = "FromDate"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 62
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Caption = "تاتاریخ"
        Me.BandedGridColumn4.FieldName = "ToDate"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn4.Visible = True
        Me.BandedGridColumn4.Width = 67
        '
        'TileViewColumn0
        '
        Me.TileViewColumn0.Caption = "وضعیت"
        Me.TileViewColumn0.ColumnEdit = Me.RepositoryItemComboBox3
        Me.TileViewColumn0.FieldName = "BuyStatusName"
        Me.TileViewColumn0.Name = "TileViewColumn0"
        Me.TileViewColumn0.Visible = True
        Me.TileViewColumn0.Width = 66
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"امانی", "قطعی", "سیرفروش"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TileViewColumn1.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn1.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn1.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn1.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn1.Caption = "کدکالا"
        Me.TileViewColumn1.FieldName = "GoodCode"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.ReadOnly = True
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.Width = 143
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TileViewColumn2.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn2.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn2.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn2.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn2.Caption = "شرح"
        Me.TileViewColumn2.FieldName = "GoodName"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.ReadOnly = True
        Me.TileViewColumn2.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.Width = 246
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TileViewColumn3.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn3.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn3.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn3.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn3.Caption = "واحد"
        Me.TileViewColumn3.FieldName = "CountUnit"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn3.OptionsColumn.ReadOnly = True
        Me.TileViewColumn3.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn3.Visible = True
        Me.TileViewColumn3.Width = 43
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.Caption = "تعداد"
        Me.BandedGridColumn6.FieldName = "SaleAmountNo"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SaleAmountNo", "{0:N0}")})
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.Width = 81
        '
        'BandedGridColumn5
        '
        Me.BandedGridColumn5.Caption = "مبلغ"
        Me.BandedGridColumn5.FieldName = "SalePriceNo"
        Me.BandedGridColumn5.Name = "BandedGridColumn5"
        Me.BandedGridColumn5.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SalePriceNo", "{0:N0}")})
        Me.BandedGridColumn5.Visible = True
        Me.BandedGridColumn5.Width = 84
        '
        'BandedGridColumn7
        '
        Me.BandedGridColumn7.Caption = "تعداد"
        Me.BandedGridColumn7.FieldName = "JAmountNo"
        Me.BandedGridColumn7.Name = "BandedGridColumn7"
        Me.BandedGridColumn7.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "JAmountNo", "{0:N0}")})
        Me.BandedGridColumn7.Visible = True
        '
        'BandedGridColumn8
        '
        Me.BandedGridColumn8.Caption = "مبلغ"
        Me.BandedGridColumn8.FieldName = "JPriceNo"
        Me.BandedGridColumn8.Name = "BandedGridColumn8"
        Me.BandedGridColumn8.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "JPriceNo", "{0:N0}")})
        Me.BandedGridColumn8.Visible = True
        '
        'TileViewColumn17
        '
        Me.TileViewColumn17.Caption = "جایزه"
        Me.TileViewColumn17.ColumnEdit = Me.RepositoryItemComboBox2
        Me.TileViewColumn17.FieldName = "AwardStatus"
        Me.TileViewColumn17.Name = "TileViewColumn17"
        Me.TileViewColumn17.Visible = True
        Me.TileViewColumn17.Width = 50
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"دارد", "ندارد"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TileViewColumn4.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.TileViewColumn4.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn4.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn4.Caption = "تعداد فروش"
        Me.TileViewColumn4.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn4.FieldName = "SaleAmount"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn4.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SaleAmount", "{0:N0}")})
        Me.TileViewColumn4.Visible = True
        Me.TileViewColumn4.Width = 69
        '
        'TileViewColumn18
        '
        Me.TileViewColumn18.Caption = "تعداد جایزه"
        Me.TileViewColumn18.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn18.FieldName = "JAmount"
        Me.TileViewColumn18.Name = "TileViewColumn18"
        Me.TileViewColumn18.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn18.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "JAmount", "{0:N0}")})
        Me.TileViewColumn18.Visible = True
        Me.TileViewColumn18.Width = 65
        '
        'TileViewColumn19
        '
        Me.TileViewColumn19.Caption = "مبلغ جایزه"
        Me.TileViewColumn19.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn19.FieldName = "JPrice"
        Me.TileViewColumn19.Name = "TileViewColumn19"
        Me.TileViewColumn19.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn19.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "JPrice", "{0:N0}")})
        Me.TileViewColumn19.Visible = True
        Me.TileViewColumn19.Width = 96
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.TileViewColumn6.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn6.Caption = "فی خرید"
        Me.TileViewColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn6.FieldName = "BuyFee"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn6.OptionsColumn.ReadOnly = True
        Me.TileViewColumn6.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.TileViewColumn6.Visible = True
        Me.TileViewColumn6.Width = 54
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.Caption = "فی فروش"
        Me.TileViewColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn5.FieldName = "SaleFee"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn5.OptionsColumn.ReadOnly = True
        Me.TileViewColumn5.Visible = True
        Me.TileViewColumn5.Width = 73
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.TileViewColumn7.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.TileViewColumn7.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.TileViewColumn7.Caption = "مبلغ فروش"
        Me.TileViewColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn7.FieldName = "SalePrice"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn7.OptionsColumn.ReadOnly = True
        Me.TileViewColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SalePrice", "{0:N0}")})
        Me.TileViewColumn7.Visible = True
        Me.TileViewColumn7.Width = 27
        '
        'TileViewColumn8
        '
        Me.TileViewColumn8.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TileViewColumn8.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.TileViewColumn8.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn8.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.TileViewColumn8.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.TileViewColumn8.Caption = "به ازاء"
        Me.TileViewColumn8.DisplayFormat.FormatString = "N2"
        Me.TileViewColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn8.FieldName = "TakhEzaAmount"
        Me.TileViewColumn8.Name = "TileViewColumn8"
        Me.TileViewColumn8.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn8.Visible = True
        Me.TileViewColumn8.Width = 50
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "نوع قیمت"
        Me.BandedGridColumn1.ColumnEdit = Me.RepositoryItemComboBox1
        Me.BandedGridColumn1.FieldName = "PriceTakhType"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 49
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"فی خرید", "فی فروش"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.NullText = "فی فروش"
        '
        'TileViewColumn9
        '
        Me.TileViewColumn9.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.TileViewColumn9.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn9.Caption = "مبلغ"
        Me.TileViewColumn9.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn9.FieldName = "TakhPrice"
        Me.TileViewColumn9.Name = "TileViewColumn9"
        Me.TileViewColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn9.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TakhPrice", "{0:N0}")})
        Me.TileViewColumn9.Visible = True
        Me.TileViewColumn9.Width = 65
        '
        'TileViewColumn10
        '
        Me.TileViewColumn10.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TileViewColumn10.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileViewColumn10.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn10.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn10.Caption = "درصد"
        Me.TileViewColumn10.DisplayFormat.FormatString = "N2"
        Me.TileViewColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn10.FieldName = "MoshPer"
        Me.TileViewColumn10.Name = "TileViewColumn10"
        Me.TileViewColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn10.Visible = True
        Me.TileViewColumn10.Width = 46
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "نوع قیمت"
        Me.BandedGridColumn2.ColumnEdit = Me.RepositoryItemComboBox1
        Me.BandedGridColumn2.FieldName = "PriceMoshType"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 47
        '
        'TileViewColumn11
        '
        Me.TileViewColumn11.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileViewColumn11.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn11.Caption = "مبلغ"
        Me.TileViewColumn11.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn11.FieldName = "MoshPrice"
        Me.TileViewColumn11.Name = "TileViewColumn11"
        Me.TileViewColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "MoshPrice", "{0:N0}")})
        Me.TileViewColumn11.Visible = True
        Me.TileViewColumn11.Width = 59
        '
        'TileViewColumn15
        '
        Me.TileViewColumn15.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn15.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn15.Caption = "مبلغ بازپرداخت"
        Me.TileViewColumn15.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn15.FieldName = "BarzPrice"
        Me.TileViewColumn15.Name = "TileViewColumn15"
        Me.TileViewColumn15.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn15.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "BarzPrice", "{0:N0}")})
        Me.TileViewColumn15.Visible = True
        Me.TileViewColumn15.Width = 94
        '
        'BandedGridColumn9
        '
        Me.BandedGridColumn9.Caption = "مالیات"
        Me.BandedGridColumn9.FieldName = "TaxPrice"
        Me.BandedGridColumn9.Name = "BandedGridColumn9"
        Me.BandedGridColumn9.Visible = True
        '
        'TileViewColumn12
        '
        Me.TileViewColumn12.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn12.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn12.Caption = "خالص قابل پرداخت"
        Me.TileViewColumn12.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn12.FieldName = "GhabelPrice"
        Me.TileViewColumn12.Name = "TileViewColumn12"
        Me.TileViewColumn12.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn12.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GhabelPrice", "{0:N0}")})
        Me.TileViewColumn12.Visible = True
        Me.TileViewColumn12.Width = 121
        '
        'TileViewColumn13
        '
        Me.TileViewColumn13.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn13.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn13.Caption = "فرجه خرید"
        Me.TileViewColumn13.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn13.FieldName = "CreditDays"
        Me.TileViewColumn13.Name = "TileViewColumn13"
        Me.TileViewColumn13.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn13.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.TileViewColumn13.Visible = True
        Me.TileViewColumn13.Width = 59
        '
        'TileViewColumn14
        '
        Me.TileViewColumn14.Caption = "فرجه فروش"
        Me.TileViewColumn14.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn14.FieldName = "CreditDaysSale"
        Me.TileViewColumn14.Name = "TileViewColumn14"
        Me.TileViewColumn14.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn14.Visible = True
        Me.TileViewColumn14.Width = 59
        '
        'TileViewColumn16
        '
        Me.TileViewColumn16.Caption = "مبلغ استمهال"
        Me.TileViewColumn16.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn16.FieldName = "EstemhalPrice"
        Me.TileViewColumn16.Name = "TileViewColumn16"
        Me.TileViewColumn16.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn16.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.TileViewColumn16.Visible = True
        Me.TileViewColumn16.Width = 55
        '
        'BandedGridColumn10
        '
        Me.BandedGridColumn10.Caption = "درصد مالیات"
        Me.BandedGridColumn10.FieldName = "TaxPer"
        Me.BandedGridColumn10.Name = "BandedGridColumn10"
        Me.BandedGridColumn10.Visible = True
        '
        'GridSale
        '
        Me.GridSale.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.GridSale.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridSale.Name = "GridSale"
        Me.GridSale.NullText = "[مقدار خالی ..]"
        Me.GridSale.PopupView = Me.GridsaleLookUp
        Me.GridSale.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.ContentWidth
        Me.GridSale.SuppressMouseEventOnOuterMouseClick = True
        Me.GridSale.ValidateOnEnterKey = True
        '
        'GridsaleLookUp
        '
        Me.GridsaleLookUp.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridsaleLookUp.Name = "GridsaleLookUp"
        Me.GridsaleLookUp.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridsaleLookUp.OptionsView.ShowGroupPanel = False
        '
        'GridBuy
        '
        Me.GridBuy.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.GridBuy.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridBuy.Name = "GridBuy"
        Me.GridBuy.NullText = "[مقدار خالی ..]"
        Me.GridBuy.PopupView = Me.GridBuyLookUp
        Me.GridBuy.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.ContentWidth
        Me.GridBuy.SuppressMouseEventOnOuterMouseClick = True
        Me.GridBuy.ValidateOnEnterKey = True
        '
        'GridBuyLookUp
        '
        Me.GridBuyLookUp.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridBuyLookUp.GroupPanelText = "جمع"
        Me.GridBuyLookUp.Name = "GridBuyLookUp"
        Me.GridBuyLookUp.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridBuyLookUp.OptionsView.ShowGroupPanel = False
        '
        'GridVerify
        '
        Me.GridVerify.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.GridVerify.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GridVerify.Name = "GridVerify"
        Me.GridVerify.NullText = "[مقدار خالی ..]"
        Me.GridVerify.PopupView = Me.GridBuyLookUp
        Me.GridVerify.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.ContentWidth
        Me.GridVerify.SuppressMouseEventOnOuterMouseClick = True
        Me.GridVerify.ValidateOnEnterKey = True
        '
        'RepositoryItemMemoExEditCheq
        '
        Me.RepositoryItemMemoExEditCheq.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoExEditCheq.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.RepositoryItemMemoExEditCheq.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "بستن", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemMemoExEditCheq.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.RepositoryItemMemoExEditCheq.MaxLength = 6000
        Me.RepositoryItemMemoExEditCheq.Name = "RepositoryItemMemoExEditCheq"
        Me.RepositoryItemMemoExEditCheq.PopupFormMinSize = New System.Drawing.Size(200, 200)
        Me.RepositoryItemMemoExEditCheq.PopupFormSize = New System.Drawing.Size(300, 300)
        Me.RepositoryItemMemoExEditCheq.SuppressMouseEventOnOuterMouseClick = True
        '
        'CmdExpArch
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdExpArch, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdExpArch.BackColor = System.Drawing.Color.Ivory
        Me.CmdExpArch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExpArch.Image = CType(resources.GetObject("CmdExpArch.Image"), System.Drawing.Image)
        Me.CmdExpArch.Location = New System.Drawing.Point(191, 87)
        Me.CmdExpArch.Name = "CmdExpArch"
        Me.CmdExpArch.Size = New System.Drawing.Size(55, 32)
        Me.CmdExpArch.TabIndex = 75
        Me.DefaultToolTipController1.SetTitle(Me.CmdExpArch, "خروجی سوابق این بخشنامه")
        Me.CmdExpArch.UseVisualStyleBackColor = False
        '
        'CmdApplyFeeTakh
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdApplyFeeTakh, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdApplyFeeTakh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdApplyFeeTakh.BackColor = System.Drawing.SystemColors.Control
        Me.CmdApplyFeeTakh.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdApplyFeeTakh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdApplyFeeTakh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdApplyFeeTakh.Image = CType(resources.GetObject("CmdApplyFeeTakh.Image"), System.Drawing.Image)
        Me.CmdApplyFeeTakh.Location = New System.Drawing.Point(285, 126)
        Me.CmdApplyFeeTakh.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdApplyFeeTakh.Name = "CmdApplyFeeTakh"
        Me.CmdApplyFeeTakh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdApplyFeeTakh.Size = New System.Drawing.Size(27, 22)
        Me.CmdApplyFeeTakh.TabIndex = 74
        Me.DefaultToolTipController1.SetTitle(Me.CmdApplyFeeTakh, "اعمال فی تخفیف")
        Me.DefaultToolTipController1.SetToolTip(Me.CmdApplyFeeTakh, "اعمال فی تخفیف")
        Me.CmdApplyFeeTakh.UseVisualStyleBackColor = False
        Me.CmdApplyFeeTakh.Visible = False
        '
        'Label5
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label5, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(416, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(137, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = ": نوع قیمت گذاری تخفیف "
        Me.Label5.Visible = False
        '
        'CmdChapAward
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdChapAward, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdChapAward.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdChapAward.Enabled = False
        Me.CmdChapAward.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdChapAward.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdChapAward.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdChapAward.Image = CType(resources.GetObject("CmdChapAward.Image"), System.Drawing.Image)
        Me.CmdChapAward.Location = New System.Drawing.Point(190, 125)
        Me.CmdChapAward.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdChapAward.Name = "CmdChapAward"
        Me.CmdChapAward.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdChapAward.Size = New System.Drawing.Size(55, 32)
        Me.CmdChapAward.TabIndex = 71
        Me.DefaultToolTipController1.SetToolTip(Me.CmdChapAward, "چاپ جوایز")
        Me.CmdChapAward.UseVisualStyleBackColor = False
        Me.CmdChapAward.Visible = False
        '
        'CmbTakhFeeType
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmbTakhFeeType, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmbTakhFeeType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbTakhFeeType.BackColor = System.Drawing.Color.Ivory
        Me.CmbTakhFeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTakhFeeType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTakhFeeType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTakhFeeType.FormattingEnabled = True
        Me.CmbTakhFeeType.Items.AddRange(New Object() {"فی خرید", "فی فروش"})
        Me.CmbTakhFeeType.Location = New System.Drawing.Point(297, 126)
        Me.CmbTakhFeeType.Name = "CmbTakhFeeType"
        Me.CmbTakhFeeType.Size = New System.Drawing.Size(113, 22)
        Me.CmbTakhFeeType.TabIndex = 72
        Me.CmbTakhFeeType.Visible = False
        '
        'Report1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Report1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(345, 89)
        Me.Report1.Margin = New System.Windows.Forms.Padding(2)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 70
        Me.Report1.Tag = "No"
        '
        'cmdChap
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdChap, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdChap.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdChap.Enabled = False
        Me.cmdChap.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Image = CType(resources.GetObject("cmdChap.Image"), System.Drawing.Image)
        Me.cmdChap.Location = New System.Drawing.Point(131, 125)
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
        Me.ExpWord.BackColor = System.Drawing.Color.Ivory
        Me.ExpWord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpWord.Image = CType(resources.GetObject("ExpWord.Image"), System.Drawing.Image)
        Me.ExpWord.Location = New System.Drawing.Point(12, 125)
        Me.ExpWord.Name = "ExpWord"
        Me.ExpWord.Size = New System.Drawing.Size(55, 32)
        Me.ExpWord.TabIndex = 68
        Me.ExpWord.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ExpExcel, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ExpExcel.BackColor = System.Drawing.Color.Ivory
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(73, 125)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(55, 32)
        Me.ExpExcel.TabIndex = 67
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(926, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = ":  جایزه"
        '
        'CmbAward
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmbAward, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmbAward.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbAward.BackColor = System.Drawing.Color.Ivory
        Me.CmbAward.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbAward.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAward.FormattingEnabled = True
        Me.CmbAward.Items.AddRange(New Object() {"دارد", "ندارد"})
        Me.CmbAward.Location = New System.Drawing.Point(837, 130)
        Me.CmbAward.Name = "CmbAward"
        Me.CmbAward.Size = New System.Drawing.Size(83, 22)
        Me.CmbAward.TabIndex = 65
        '
        'Label2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1094, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = ":  نوع قیمت گذاری جوایز "
        '
        'CmbFeeType
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmbFeeType, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmbFeeType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbFeeType.BackColor = System.Drawing.Color.Ivory
        Me.CmbFeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFeeType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbFeeType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFeeType.FormattingEnabled = True
        Me.CmbFeeType.Items.AddRange(New Object() {"فی خرید", "فی فروش"})
        Me.CmbFeeType.Location = New System.Drawing.Point(976, 130)
        Me.CmbFeeType.Name = "CmbFeeType"
        Me.CmbFeeType.Size = New System.Drawing.Size(110, 22)
        Me.CmbFeeType.TabIndex = 63
        '
        'WindowsUIButtonPanel1
        '
        Me.WindowsUIButtonPanel1.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Copy", True, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Paste", True, WindowsUIButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False)})
        Me.WindowsUIButtonPanel1.ContentAlignment = System.Drawing.ContentAlignment.TopRight
        Me.WindowsUIButtonPanel1.Controls.Add(Me.GrpDoc)
        Me.WindowsUIButtonPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WindowsUIButtonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.WindowsUIButtonPanel1.Name = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.Size = New System.Drawing.Size(1231, 76)
        Me.WindowsUIButtonPanel1.TabIndex = 0
        Me.WindowsUIButtonPanel1.Text = "windowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'GrpDoc
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GrpDoc, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GrpDoc.Controls.Add(Me.TxtDoc)
        Me.GrpDoc.Controls.Add(Me.Label7)
        Me.GrpDoc.Controls.Add(Me.CmdDocIns)
        Me.GrpDoc.Controls.Add(Me.CmdDocDel)
        Me.GrpDoc.Controls.Add(Me.chkAutoDoc)
        Me.GrpDoc.Enabled = False
        Me.GrpDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GrpDoc.Location = New System.Drawing.Point(12, 9)
        Me.GrpDoc.Name = "GrpDoc"
        Me.GrpDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDoc.Size = New System.Drawing.Size(548, 55)
        Me.GrpDoc.TabIndex = 73
        Me.GrpDoc.TabStop = False
        Me.GrpDoc.Text = "سند حسابداری"
        '
        'TxtDoc
        '
        Me.TxtDoc.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtDoc, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtDoc.BackColor = System.Drawing.Color.Ivory
        Me.TxtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDoc.Location = New System.Drawing.Point(374, 16)
        Me.TxtDoc.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtDoc.MaxLength = 0
        Me.TxtDoc.Name = "TxtDoc"
        Me.TxtDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDoc.Size = New System.Drawing.Size(88, 22)
        Me.TxtDoc.TabIndex = 72
        '
        'Label7
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label7, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(466, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "سند:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmdDocIns
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdDocIns, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdDocIns.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocIns.Image = CType(resources.GetObject("CmdDocIns.Image"), System.Drawing.Image)
        Me.CmdDocIns.Location = New System.Drawing.Point(6, 11)
        Me.CmdDocIns.Name = "CmdDocIns"
        Me.CmdDocIns.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDocIns.Size = New System.Drawing.Size(81, 30)
        Me.CmdDocIns.TabIndex = 6
        Me.CmdDocIns.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdDocIns.UseVisualStyleBackColor = False
        '
        'CmdDocDel
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdDocDel, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdDocDel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocDel.Image = CType(resources.GetObject("CmdDocDel.Image"), System.Drawing.Image)
        Me.CmdDocDel.Location = New System.Drawing.Point(93, 11)
        Me.CmdDocDel.Name = "CmdDocDel"
        Me.CmdDocDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDocDel.Size = New System.Drawing.Size(81, 30)
        Me.CmdDocDel.TabIndex = 8
        Me.CmdDocDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdDocDel.UseVisualStyleBackColor = False
        '
        'chkAutoDoc
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.chkAutoDoc, DevExpress.Utils.DefaultBoolean.[Default])
        Me.chkAutoDoc.AutoSize = True
        Me.chkAutoDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAutoDoc.Location = New System.Drawing.Point(213, 20)
        Me.chkAutoDoc.Name = "chkAutoDoc"
        Me.chkAutoDoc.Size = New System.Drawing.Size(148, 17)
        Me.chkAutoDoc.TabIndex = 6
        Me.chkAutoDoc.Text = "اتوماتیک با قابلیت اصلاح"
        Me.chkAutoDoc.UseVisualStyleBackColor = True
        '
        'TxtTdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtTdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtTdate.AllowPromptAsInput = False
        Me.TxtTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(579, 82)
        Me.TxtTdate.Mask = "####/##/##"
        Me.TxtTdate.Name = "TxtTdate"
        Me.TxtTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtTdate.TabIndex = 61
        Me.TxtTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtFdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtFdate.AllowPromptAsInput = False
        Me.TxtFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(702, 82)
        Me.TxtFdate.Mask = "####/##/##"
        Me.TxtFdate.Name = "TxtFdate"
        Me.TxtFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtFdate.TabIndex = 59
        Me.TxtFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(1050, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = ":  ماه "
        '
        'CMbMonth
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CMbMonth, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CMbMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMbMonth.BackColor = System.Drawing.Color.Ivory
        Me.CMbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMbMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMbMonth.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMbMonth.FormattingEnabled = True
        Me.CMbMonth.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.CMbMonth.Location = New System.Drawing.Point(845, 86)
        Me.CMbMonth.Name = "CMbMonth"
        Me.CMbMonth.Size = New System.Drawing.Size(191, 22)
        Me.CMbMonth.TabIndex = 61
        '
        'txtFinancyear
        '
        Me.txtFinancyear.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtFinancyear, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtFinancyear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinancyear.BackColor = System.Drawing.SystemColors.Menu
        Me.txtFinancyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancyear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancyear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinancyear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancyear.Location = New System.Drawing.Point(1092, 86)
        Me.txtFinancyear.MaxLength = 0
        Me.txtFinancyear.Name = "txtFinancyear"
        Me.txtFinancyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancyear.Size = New System.Drawing.Size(48, 22)
        Me.txtFinancyear.TabIndex = 54
        Me.txtFinancyear.TabStop = False
        Me.txtFinancyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbCompany
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmbCompany, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmbCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCompany.BackColor = System.Drawing.Color.Ivory
        Me.CmbCompany.DisplayMember = "GName"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(556, 130)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(199, 22)
        Me.CmbCompany.TabIndex = 51
        Me.CmbCompany.ValueMember = "GId"
        '
        'Label4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(761, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = " نام شرکت:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(1146, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "سال مالي:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdRet
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdRet, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(249, 107)
        Me.CmdRet.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(158, 32)
        Me.CmdRet.TabIndex = 9
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Command2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(12, 87)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(55, 32)
        Me.Command2.TabIndex = 6
        Me.Command2.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdSave, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(72, 87)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(55, 32)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdNew, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(131, 87)
        Me.cmdNew.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(55, 32)
        Me.cmdNew.TabIndex = 5
        Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateF.Appearance.Options.UseBackColor = True
        Me.LbtDocDateF.Appearance.Options.UseFont = True
        Me.LbtDocDateF.Location = New System.Drawing.Point(782, 89)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(38, 13)
        Me.LbtDocDateF.TabIndex = 58
        Me.LbtDocDateF.Text = "از تاریخ"
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateTo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateTo.Appearance.Options.UseBackColor = True
        Me.LbtDocDateTo.Appearance.Options.UseFont = True
        Me.LbtDocDateTo.Location = New System.Drawing.Point(659, 89)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(37, 13)
        Me.LbtDocDateTo.TabIndex = 60
        Me.LbtDocDateTo.Text = "تا تاریخ"
        '
        'gridBand3
        '
        Me.gridBand3.Caption = "محدوده"
        Me.gridBand3.Columns.Add(Me.BandedGridColumn3)
        Me.gridBand3.Columns.Add(Me.BandedGridColumn4)
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.VisibleIndex = 0
        Me.gridBand3.Width = 129
        '
        'BDesc
        '
        Me.BDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.BDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BDesc.Caption = "کالا"
        Me.BDesc.Columns.Add(Me.TileViewColumn0)
        Me.BDesc.Columns.Add(Me.TileViewColumn1)
        Me.BDesc.Columns.Add(Me.TileViewColumn2)
        Me.BDesc.Columns.Add(Me.TileViewColumn3)
        Me.BDesc.Name = "BDesc"
        Me.BDesc.VisibleIndex = 1
        Me.BDesc.Width = 498
        '
        'gridBand4
        '
        Me.gridBand4.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand4.Caption = "فروش کل"
        Me.gridBand4.Columns.Add(Me.BandedGridColumn6)
        Me.gridBand4.Columns.Add(Me.BandedGridColumn5)
        Me.gridBand4.Name = "gridBand4"
        Me.gridBand4.VisibleIndex = 2
        Me.gridBand4.Width = 165
        '
        'gridBand5
        '
        Me.gridBand5.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand5.Caption = "جایزه کل"
        Me.gridBand5.Columns.Add(Me.BandedGridColumn7)
        Me.gridBand5.Columns.Add(Me.BandedGridColumn8)
        Me.gridBand5.Name = "gridBand5"
        Me.gridBand5.VisibleIndex = 3
        Me.gridBand5.Width = 150
        '
        'BPriceSale_B
        '
        Me.BPriceSale_B.AppearanceHeader.Options.UseTextOptions = True
        Me.BPriceSale_B.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BPriceSale_B.Caption = "فروش ماه - فی خرید"
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn17)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn4)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn18)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn19)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn6)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn5)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn7)
        Me.BPriceSale_B.Name = "BPriceSale_B"
        Me.BPriceSale_B.VisibleIndex = 4
        Me.BPriceSale_B.Width = 434
        '
        'BMarginPer
        '
        Me.BMarginPer.AppearanceHeader.Options.UseTextOptions = True
        Me.BMarginPer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BMarginPer.Caption = "تخفیف عوامل فروش"
        Me.BMarginPer.Columns.Add(Me.TileViewColumn8)
        Me.BMarginPer.Columns.Add(Me.BandedGridColumn1)
        Me.BMarginPer.Columns.Add(Me.TileViewColumn9)
        Me.BMarginPer.Name = "BMarginPer"
        Me.BMarginPer.VisibleIndex = 5
        Me.BMarginPer.Width = 164
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "تخفیف مشتریان"
        Me.gridBand1.Columns.Add(Me.TileViewColumn10)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn2)
        Me.gridBand1.Columns.Add(Me.TileViewColumn11)
        Me.gridBand1.MinWidth = 30
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 6
        Me.gridBand1.Width = 152
        '
        'gridBand2
        '
        Me.gridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand2.Caption = "پرداختی"
        Me.gridBand2.Columns.Add(Me.TileViewColumn15)
        Me.gridBand2.Columns.Add(Me.BandedGridColumn9)
        Me.gridBand2.Columns.Add(Me.TileViewColumn12)
        Me.gridBand2.Columns.Add(Me.TileViewColumn13)
        Me.gridBand2.Columns.Add(Me.TileViewColumn14)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.VisibleIndex = 7
        Me.gridBand2.Width = 408
        '
        'gridBand6
        '
        Me.gridBand6.Caption = "gridBand6"
        Me.gridBand6.Columns.Add(Me.TileViewColumn16)
        Me.gridBand6.Columns.Add(Me.BandedGridColumn10)
        Me.gridBand6.Name = "gridBand6"
        Me.gridBand6.Visible = False
        Me.gridBand6.VisibleIndex = -1
        Me.gridBand6.Width = 130
        '
        'frmTamin
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 661)
        Me.Controls.Add(Me.SplitMain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmTamin"
        Me.Text = "بازپرداخت مبلغ تامین کنندگان"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.Panel2.PerformLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        CType(Me.GridArch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GvArch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridsaleLookUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBuy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBuyLookUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridVerify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoExEditCheq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowsUIButtonPanel1.ResumeLayout(False)
        Me.GrpDoc.ResumeLayout(False)
        Me.GrpDoc.PerformLayout()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
