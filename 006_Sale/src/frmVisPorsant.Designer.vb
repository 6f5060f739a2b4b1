Partial Class frmVisPorsant
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVisPorsant))
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions2 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BDesc = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn0 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn18 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BPriceSale_B = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn31 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn32 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn18 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn19 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BMarginPer = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn22 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn23 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn34 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn19 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn21 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand12 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn24 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand9 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn28 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand11 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn20 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn16 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn25 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn26 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand15 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn30 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn33 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand13 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn27 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand10 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand8 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn14 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand14 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn29 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn16 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.CmdChapAward = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.ExpWord = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNimeMah = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtTakidTypeDsc = New System.Windows.Forms.TextBox()
        Me.txtTakidTypeNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTakidRDBaseNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTypeDsc = New System.Windows.Forms.TextBox()
        Me.txtTypeNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRDBaseNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TxtSaleBFdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtSaleBTdate = New System.Windows.Forms.MaskedTextBox()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIncGood = New System.Windows.Forms.TextBox()
        Me.TxtIncCust = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtholidays = New System.Windows.Forms.TextBox()
        Me.TxtInvName = New System.Windows.Forms.TextBox()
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFinancyear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.WindowsUIButtonPanel1 = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.GrpDoc = New System.Windows.Forms.GroupBox()
        Me.TxtDoc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmdDocIns = New System.Windows.Forms.Button()
        Me.CmdDocDel = New System.Windows.Forms.Button()
        Me.chkAutoDoc = New System.Windows.Forms.CheckBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplitMainer = New System.Windows.Forms.SplitContainer()
        Me.GridAein = New DevExpress.XtraGrid.GridControl()
        Me.GvAein = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.GridBand4 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.ClSopType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ClSopName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridBand5 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.ClSopTypeName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridBand6 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.ClSopAmount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ClSopAmountType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridBand7 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.ClSopMaxAmount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ClSopMinAmount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpDateVosol.SuspendLayout()
        Me.WindowsUIButtonPanel1.SuspendLayout()
        Me.GrpDoc.SuspendLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitMainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMainer.Panel1.SuspendLayout()
        Me.SplitMainer.Panel2.SuspendLayout()
        Me.SplitMainer.SuspendLayout()
        CType(Me.GridAein, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GvAein, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Panel1.Controls.Add(Me.MGrid)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMain.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMain.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitMain.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitMain.Panel2.Controls.Add(Me.WindowsUIButtonPanel1)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(992, 598)
        Me.SplitMain.SplitterDistance = 336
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
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemComboBox1})
        Me.MGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MGrid.Size = New System.Drawing.Size(992, 336)
        Me.MGrid.TabIndex = 193
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand3, Me.BDesc, Me.gridBand2, Me.BPriceSale_B, Me.BMarginPer, Me.gridBand1, Me.gridBand12, Me.gridBand9, Me.gridBand11, Me.gridBand15, Me.gridBand13, Me.gridBand10, Me.gridBand8, Me.gridBand14})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.BandedGridColumn3, Me.BandedGridColumn4, Me.TileViewColumn0, Me.BandedGridColumn16, Me.TileViewColumn1, Me.BandedGridColumn17, Me.TileViewColumn2, Me.TileViewColumn3, Me.TileViewColumn17, Me.BandedGridColumn31, Me.TileViewColumn4, Me.TileViewColumn5, Me.BandedGridColumn18, Me.BandedGridColumn32, Me.TileViewColumn7, Me.TileViewColumn18, Me.TileViewColumn19, Me.TileViewColumn6, Me.TileViewColumn8, Me.BandedGridColumn1, Me.TileViewColumn9, Me.BandedGridColumn22, Me.BandedGridColumn23, Me.TileViewColumn10, Me.BandedGridColumn2, Me.TileViewColumn11, Me.BandedGridColumn34, Me.BandedGridColumn19, Me.BandedGridColumn21, Me.TileViewColumn15, Me.TileViewColumn13, Me.BandedGridColumn27, Me.BandedGridColumn25, Me.TileViewColumn16, Me.BandedGridColumn20, Me.BandedGridColumn26, Me.BandedGridColumn5, Me.BandedGridColumn6, Me.BandedGridColumn8, Me.BandedGridColumn7, Me.BandedGridColumn28, Me.BandedGridColumn10, Me.BandedGridColumn9, Me.BandedGridColumn24, Me.BandedGridColumn11, Me.BandedGridColumn30, Me.BandedGridColumn33, Me.BandedGridColumn12, Me.BandedGridColumn13, Me.BandedGridColumn14, Me.BandedGridColumn15, Me.BandedGridColumn29})
        Me.GV.GridControl = Me.MGrid
        Me.GV.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Custom, "EstemhalPrice/SalePrice", Me.TileViewColumn16, "")})
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.PasteMode = CType(1, DevExpress.Export.PasteMode)
        Me.GV.OptionsDetail.SmartDetailHeight = True
        Me.GV.OptionsPrint.AllowMultilineHeaders = True
        Me.GV.OptionsPrint.PrintPreview = True
        Me.GV.OptionsPrint.RtfReportFooter = resources.GetString("GV.OptionsPrint.RtfReportFooter")
        Me.GV.OptionsPrint.RtfReportHeader = resources.GetString("GV.OptionsPrint.RtfReportHeader")
        Me.GV.OptionsView.AutoCalcPreviewLineCount = True
        Me.GV.OptionsView.ShowFooter = True
        Me.GV.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
        Me.GV.RowHeight = 30
        '
        'gridBand3
        '
        Me.gridBand3.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand3.Caption = "محدوده"
        Me.gridBand3.Columns.Add(Me.BandedGridColumn3)
        Me.gridBand3.Columns.Add(Me.BandedGridColumn4)
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.VisibleIndex = 0
        Me.gridBand3.Width = 40
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn3.Caption = "نوع قرارداد"
        Me.BandedGridColumn3.ColumnEdit = Me.RepositoryItemComboBox1
        Me.BandedGridColumn3.FieldName = "GType"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 20
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"خود گردان", "وابسته"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn4.Caption = "کد"
        Me.BandedGridColumn4.FieldName = "PCode"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn4.Visible = True
        Me.BandedGridColumn4.Width = 20
        '
        'BDesc
        '
        Me.BDesc.AppearanceHeader.Options.UseTextOptions = True
        Me.BDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BDesc.Caption = "ویزیتور"
        Me.BDesc.Columns.Add(Me.TileViewColumn0)
        Me.BDesc.Columns.Add(Me.TileViewColumn1)
        Me.BDesc.Name = "BDesc"
        Me.BDesc.VisibleIndex = 1
        Me.BDesc.Width = 49
        '
        'TileViewColumn0
        '
        Me.TileViewColumn0.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn0.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn0.Caption = "نام ویزیتور"
        Me.TileViewColumn0.FieldName = "Family"
        Me.TileViewColumn0.Name = "TileViewColumn0"
        Me.TileViewColumn0.OptionsColumn.ReadOnly = True
        Me.TileViewColumn0.Visible = True
        Me.TileViewColumn0.Width = 26
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn1.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn1.Caption = "سمت"
        Me.TileViewColumn1.FieldName = "DepName"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.ReadOnly = True
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.Width = 23
        '
        'gridBand2
        '
        Me.gridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand2.Caption = "هدف ها"
        Me.gridBand2.Columns.Add(Me.TileViewColumn2)
        Me.gridBand2.Columns.Add(Me.TileViewColumn3)
        Me.gridBand2.Columns.Add(Me.TileViewColumn5)
        Me.gridBand2.Columns.Add(Me.BandedGridColumn18)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.VisibleIndex = 2
        Me.gridBand2.Width = 80
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn2.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn2.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn2.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn2.Caption = "هدف فروش"
        Me.TileViewColumn2.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn2.FieldName = "GoalSalePrice"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.ReadOnly = True
        Me.TileViewColumn2.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GoalSalePrice", "{0:N0}")})
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.Width = 20
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn3.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.TileViewColumn3.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn3.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn3.Caption = "ردیف آیین نامه فروش"
        Me.TileViewColumn3.DisplayFormat.FormatString = "N2"
        Me.TileViewColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn3.FieldName = "SaleAAmount"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn3.OptionsColumn.ReadOnly = True
        Me.TileViewColumn3.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn3.Visible = True
        Me.TileViewColumn3.Width = 20
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn5.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn5.Caption = "هدف وصول"
        Me.TileViewColumn5.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn5.FieldName = "GoalRecPrice"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn5.OptionsColumn.ReadOnly = True
        Me.TileViewColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GoalRecPrice", "{0:N0}")})
        Me.TileViewColumn5.Visible = True
        Me.TileViewColumn5.Width = 20
        '
        'BandedGridColumn18
        '
        Me.BandedGridColumn18.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.BandedGridColumn18.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn18.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn18.Caption = "ردیف آیین نامه وصول"
        Me.BandedGridColumn18.DisplayFormat.FormatString = "N2"
        Me.BandedGridColumn18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn18.FieldName = "RecAAmount"
        Me.BandedGridColumn18.Name = "BandedGridColumn18"
        Me.BandedGridColumn18.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn18.Visible = True
        Me.BandedGridColumn18.Width = 20
        '
        'BPriceSale_B
        '
        Me.BPriceSale_B.AppearanceHeader.Options.UseTextOptions = True
        Me.BPriceSale_B.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BPriceSale_B.Caption = "فروش و وصول ماه - فی خرید"
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn17)
        Me.BPriceSale_B.Columns.Add(Me.BandedGridColumn31)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn4)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn7)
        Me.BPriceSale_B.Columns.Add(Me.BandedGridColumn32)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn18)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn19)
        Me.BPriceSale_B.Name = "BPriceSale_B"
        Me.BPriceSale_B.VisibleIndex = 3
        Me.BPriceSale_B.Width = 286
        '
        'TileViewColumn17
        '
        Me.TileViewColumn17.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn17.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn17.Caption = "فروش کل"
        Me.TileViewColumn17.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn17.FieldName = "SalePrice"
        Me.TileViewColumn17.Name = "TileViewColumn17"
        Me.TileViewColumn17.OptionsColumn.ReadOnly = True
        Me.TileViewColumn17.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SalePrice", "{0:N0}")})
        Me.TileViewColumn17.Visible = True
        Me.TileViewColumn17.Width = 20
        '
        'BandedGridColumn31
        '
        Me.BandedGridColumn31.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn31.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn31.Caption = "درصد تحقق فروش"
        Me.BandedGridColumn31.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn31.FieldName = "GoalSaleCare"
        Me.BandedGridColumn31.Name = "BandedGridColumn31"
        Me.BandedGridColumn31.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn31.Visible = True
        Me.BandedGridColumn31.Width = 39
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn4.Caption = "پورسانت فروش"
        Me.TileViewColumn4.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn4.FieldName = "PSalePrice"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn4.OptionsEditForm.Caption = "مارژین"
        Me.TileViewColumn4.ShowUnboundExpressionMenu = True
        Me.TileViewColumn4.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PSalePrice", "{0:N0}")})
        Me.TileViewColumn4.Visible = True
        Me.TileViewColumn4.Width = 22
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn7.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.TileViewColumn7.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.TileViewColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn7.Caption = "وصول کل"
        Me.TileViewColumn7.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn7.FieldName = "RPrice"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn7.OptionsColumn.ReadOnly = True
        Me.TileViewColumn7.OptionsEditForm.Caption = "چکها"
        Me.TileViewColumn7.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "RPrice", "{0:N0}")})
        Me.TileViewColumn7.Visible = True
        Me.TileViewColumn7.Width = 36
        '
        'BandedGridColumn32
        '
        Me.BandedGridColumn32.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn32.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn32.Caption = "درصد تحقق وصول"
        Me.BandedGridColumn32.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn32.FieldName = "GoalRecCare"
        Me.BandedGridColumn32.Name = "BandedGridColumn32"
        Me.BandedGridColumn32.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn32.Visible = True
        Me.BandedGridColumn32.Width = 50
        '
        'TileViewColumn18
        '
        Me.TileViewColumn18.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn18.Caption = "پورسانت وصول"
        Me.TileViewColumn18.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn18.FieldName = "PRecPrice"
        Me.TileViewColumn18.Name = "TileViewColumn18"
        Me.TileViewColumn18.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn18.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PRecPrice", "{0:N0}")})
        Me.TileViewColumn18.Visible = True
        Me.TileViewColumn18.Width = 35
        '
        'TileViewColumn19
        '
        Me.TileViewColumn19.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn19.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn19.Caption = "پورسانت اولیه"
        Me.TileViewColumn19.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn19.FieldName = "PaPrice"
        Me.TileViewColumn19.Name = "TileViewColumn19"
        Me.TileViewColumn19.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn19.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PaPrice", "{0:N0}")})
        Me.TileViewColumn19.Visible = True
        Me.TileViewColumn19.Width = 84
        '
        'BMarginPer
        '
        Me.BMarginPer.AppearanceHeader.Options.UseTextOptions = True
        Me.BMarginPer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BMarginPer.Caption = "تخفیف عوامل فروش"
        Me.BMarginPer.Columns.Add(Me.TileViewColumn6)
        Me.BMarginPer.Columns.Add(Me.TileViewColumn8)
        Me.BMarginPer.Columns.Add(Me.BandedGridColumn1)
        Me.BMarginPer.Columns.Add(Me.TileViewColumn9)
        Me.BMarginPer.Columns.Add(Me.BandedGridColumn22)
        Me.BMarginPer.Columns.Add(Me.BandedGridColumn23)
        Me.BMarginPer.Name = "BMarginPer"
        Me.BMarginPer.VisibleIndex = 4
        Me.BMarginPer.Width = 204
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn6.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn6.Caption = "تعداد مشتری"
        Me.TileViewColumn6.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn6.FieldName = "CustNumer"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn6.OptionsColumn.ReadOnly = True
        Me.TileViewColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CustNumer", "{0:N0}")})
        Me.TileViewColumn6.Visible = True
        Me.TileViewColumn6.Width = 20
        '
        'TileViewColumn8
        '
        Me.TileViewColumn8.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn8.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.TileViewColumn8.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.TileViewColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn8.Caption = "تعداد مشتری کار شده "
        Me.TileViewColumn8.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn8.FieldName = "CustCareNumber"
        Me.TileViewColumn8.Name = "TileViewColumn8"
        Me.TileViewColumn8.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn8.OptionsColumn.ReadOnly = True
        Me.TileViewColumn8.OptionsEditForm.Caption = "فاکتورها"
        Me.TileViewColumn8.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CustCareNumber", "{0:N0}")})
        Me.TileViewColumn8.Visible = True
        Me.TileViewColumn8.Width = 37
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.BandedGridColumn1.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn1.Caption = "ردیف ایین نامه پوشش مشتری"
        Me.BandedGridColumn1.DisplayFormat.FormatString = "N2"
        Me.BandedGridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn1.FieldName = "CustAAmount"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn1.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 49
        '
        'TileViewColumn9
        '
        Me.TileViewColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn9.Caption = "پورسانت پوشش مشتری"
        Me.TileViewColumn9.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn9.FieldName = "PCustCarePrice"
        Me.TileViewColumn9.Name = "TileViewColumn9"
        Me.TileViewColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn9.OptionsEditForm.Caption = "پرسنل"
        Me.TileViewColumn9.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn9.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PCustCarePrice", "{0:N0}")})
        Me.TileViewColumn9.Visible = True
        Me.TileViewColumn9.Width = 47
        '
        'BandedGridColumn22
        '
        Me.BandedGridColumn22.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn22.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn22.Caption = "تعداد افزایشی"
        Me.BandedGridColumn22.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn22.FieldName = "CustIncCount"
        Me.BandedGridColumn22.Name = "BandedGridColumn22"
        Me.BandedGridColumn22.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CustIncCount", "{0:N0}")})
        Me.BandedGridColumn22.Visible = True
        Me.BandedGridColumn22.Width = 20
        '
        'BandedGridColumn23
        '
        Me.BandedGridColumn23.Caption = "پورسانت افزایشی"
        Me.BandedGridColumn23.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn23.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn23.FieldName = "CustIncPrice"
        Me.BandedGridColumn23.Name = "BandedGridColumn23"
        Me.BandedGridColumn23.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CustIncPrice", "{0:N0}")})
        Me.BandedGridColumn23.Visible = True
        Me.BandedGridColumn23.Width = 31
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "تخفیف مشتریان"
        Me.gridBand1.Columns.Add(Me.TileViewColumn10)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn2)
        Me.gridBand1.Columns.Add(Me.TileViewColumn11)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn34)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn19)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn21)
        Me.gridBand1.MinWidth = 30
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 5
        Me.gridBand1.Width = 264
        '
        'TileViewColumn10
        '
        Me.TileViewColumn10.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn10.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn10.Caption = "تعداد اقلام"
        Me.TileViewColumn10.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn10.FieldName = "GoodNumer"
        Me.TileViewColumn10.Name = "TileViewColumn10"
        Me.TileViewColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn10.OptionsColumn.ReadOnly = True
        Me.TileViewColumn10.OptionsEditForm.Caption = "هزینه ها"
        Me.TileViewColumn10.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GoodNumer", "{0:N0}")})
        Me.TileViewColumn10.Visible = True
        Me.TileViewColumn10.Width = 27
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn2.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn2.Caption = "تعداد اقلام کار شده"
        Me.BandedGridColumn2.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn2.FieldName = "GoodCareNumber"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn2.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GoodCareNumber", "{0:N0}")})
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 50
        '
        'TileViewColumn11
        '
        Me.TileViewColumn11.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.TileViewColumn11.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn11.Caption = "ردیف ایین نامه تعداد اقلام"
        Me.TileViewColumn11.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn11.FieldName = "GoodAAmount"
        Me.TileViewColumn11.Name = "TileViewColumn11"
        Me.TileViewColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn11.OptionsColumn.ReadOnly = True
        Me.TileViewColumn11.OptionsEditForm.Caption = "نمایش اسناد"
        Me.TileViewColumn11.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "MoshPrice", "{0:N0}")})
        Me.TileViewColumn11.Visible = True
        Me.TileViewColumn11.Width = 61
        '
        'BandedGridColumn34
        '
        Me.BandedGridColumn34.Caption = "پورسانت اقلام کار شده"
        Me.BandedGridColumn34.FieldName = "PGoodCarePrice"
        Me.BandedGridColumn34.Name = "BandedGridColumn34"
        Me.BandedGridColumn34.Visible = True
        '
        'BandedGridColumn19
        '
        Me.BandedGridColumn19.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn19.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn19.Caption = "تعداد افزایشی"
        Me.BandedGridColumn19.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn19.FieldName = "GoodIncCount"
        Me.BandedGridColumn19.Name = "BandedGridColumn19"
        Me.BandedGridColumn19.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GoodIncCount", "{0:N0}")})
        Me.BandedGridColumn19.Visible = True
        Me.BandedGridColumn19.Width = 21
        '
        'BandedGridColumn21
        '
        Me.BandedGridColumn21.Caption = "پورسانت افزایشی"
        Me.BandedGridColumn21.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn21.FieldName = "GoodIncPrice"
        Me.BandedGridColumn21.Name = "BandedGridColumn21"
        Me.BandedGridColumn21.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GoodIncPrice", "{0:N0}")})
        Me.BandedGridColumn21.Visible = True
        Me.BandedGridColumn21.Width = 30
        '
        'gridBand12
        '
        Me.gridBand12.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand12.Caption = "مرجوعی"
        Me.gridBand12.Columns.Add(Me.BandedGridColumn10)
        Me.gridBand12.Columns.Add(Me.BandedGridColumn9)
        Me.gridBand12.Columns.Add(Me.BandedGridColumn24)
        Me.gridBand12.Name = "gridBand12"
        Me.gridBand12.VisibleIndex = 6
        Me.gridBand12.Width = 103
        '
        'BandedGridColumn10
        '
        Me.BandedGridColumn10.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn10.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn10.Caption = "جمع مرجوعی"
        Me.BandedGridColumn10.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn10.FieldName = "RetSalePrice"
        Me.BandedGridColumn10.Name = "BandedGridColumn10"
        Me.BandedGridColumn10.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "RetSalePrice", "{0:N0}")})
        Me.BandedGridColumn10.Visible = True
        Me.BandedGridColumn10.Width = 45
        '
        'BandedGridColumn9
        '
        Me.BandedGridColumn9.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.BandedGridColumn9.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn9.Caption = "ردیف ایین نامه مرجوعی"
        Me.BandedGridColumn9.DisplayFormat.FormatString = "N2"
        Me.BandedGridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn9.FieldName = "RetSaleAAmount"
        Me.BandedGridColumn9.Name = "BandedGridColumn9"
        Me.BandedGridColumn9.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn9.Visible = True
        Me.BandedGridColumn9.Width = 35
        '
        'BandedGridColumn24
        '
        Me.BandedGridColumn24.Caption = "پورسانت جریمه مرجوعی"
        Me.BandedGridColumn24.FieldName = "PRetSalePrice"
        Me.BandedGridColumn24.Name = "BandedGridColumn24"
        Me.BandedGridColumn24.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PRetSalePrice", "{0:N0}")})
        Me.BandedGridColumn24.Visible = True
        Me.BandedGridColumn24.Width = 23
        '
        'gridBand9
        '
        Me.gridBand9.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand9.Caption = "ضایعات"
        Me.gridBand9.Columns.Add(Me.BandedGridColumn8)
        Me.gridBand9.Columns.Add(Me.BandedGridColumn7)
        Me.gridBand9.Columns.Add(Me.BandedGridColumn28)
        Me.gridBand9.Name = "gridBand9"
        Me.gridBand9.VisibleIndex = 7
        Me.gridBand9.Width = 113
        '
        'BandedGridColumn8
        '
        Me.BandedGridColumn8.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn8.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn8.Caption = "جمع ضایعات"
        Me.BandedGridColumn8.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn8.FieldName = "WSPrice"
        Me.BandedGridColumn8.Name = "BandedGridColumn8"
        Me.BandedGridColumn8.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "WSPrice", "{0:N0}")})
        Me.BandedGridColumn8.Visible = True
        Me.BandedGridColumn8.Width = 20
        '
        'BandedGridColumn7
        '
        Me.BandedGridColumn7.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.BandedGridColumn7.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn7.Caption = "ردیف ایین نامه ضایعات"
        Me.BandedGridColumn7.DisplayFormat.FormatString = "N2"
        Me.BandedGridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn7.FieldName = "WAAmount"
        Me.BandedGridColumn7.Name = "BandedGridColumn7"
        Me.BandedGridColumn7.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn7.Visible = True
        Me.BandedGridColumn7.Width = 34
        '
        'BandedGridColumn28
        '
        Me.BandedGridColumn28.Caption = "پورسانت ضایعات"
        Me.BandedGridColumn28.FieldName = "PWSPrice"
        Me.BandedGridColumn28.Name = "BandedGridColumn28"
        Me.BandedGridColumn28.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PWSPrice", "{0:N0}")})
        Me.BandedGridColumn28.Visible = True
        Me.BandedGridColumn28.Width = 59
        '
        'gridBand11
        '
        Me.gridBand11.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand11.Caption = "تاخیر و تعجیل"
        Me.gridBand11.Columns.Add(Me.BandedGridColumn20)
        Me.gridBand11.Columns.Add(Me.TileViewColumn16)
        Me.gridBand11.Columns.Add(Me.BandedGridColumn25)
        Me.gridBand11.Columns.Add(Me.BandedGridColumn6)
        Me.gridBand11.Columns.Add(Me.BandedGridColumn5)
        Me.gridBand11.Columns.Add(Me.BandedGridColumn26)
        Me.gridBand11.Name = "gridBand11"
        Me.gridBand11.VisibleIndex = 8
        Me.gridBand11.Width = 204
        '
        'BandedGridColumn20
        '
        Me.BandedGridColumn20.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn20.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn20.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn20.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn20.Caption = "جمع تاخیر "
        Me.BandedGridColumn20.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn20.FieldName = "TkPrice"
        Me.BandedGridColumn20.Name = "BandedGridColumn20"
        Me.BandedGridColumn20.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn20.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TkPrice", "{0:N0}")})
        Me.BandedGridColumn20.Visible = True
        Me.BandedGridColumn20.Width = 33
        '
        'TileViewColumn16
        '
        Me.TileViewColumn16.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.TileViewColumn16.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn16.Caption = "ردیف ایین نامه تاخیر"
        Me.TileViewColumn16.DisplayFormat.FormatString = "N3"
        Me.TileViewColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn16.FieldName = "TkAAmount"
        Me.TileViewColumn16.Name = "TileViewColumn16"
        Me.TileViewColumn16.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn16.OptionsColumn.ReadOnly = True
        Me.TileViewColumn16.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.TileViewColumn16.Visible = True
        Me.TileViewColumn16.Width = 20
        '
        'BandedGridColumn25
        '
        Me.BandedGridColumn25.Caption = "پورسانت تاخیر"
        Me.BandedGridColumn25.FieldName = "PTkPrice"
        Me.BandedGridColumn25.Name = "BandedGridColumn25"
        Me.BandedGridColumn25.Visible = True
        Me.BandedGridColumn25.Width = 48
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn6.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn6.Caption = "چمع تعجیل"
        Me.BandedGridColumn6.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn6.FieldName = "TJPrice"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TJPrice", "{0:N0}")})
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.Width = 27
        '
        'BandedGridColumn5
        '
        Me.BandedGridColumn5.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.BandedGridColumn5.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn5.Caption = "ردیف ایین نامه تعجیل"
        Me.BandedGridColumn5.DisplayFormat.FormatString = "N3"
        Me.BandedGridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn5.FieldName = "TJAAmount"
        Me.BandedGridColumn5.Name = "BandedGridColumn5"
        Me.BandedGridColumn5.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn5.Visible = True
        Me.BandedGridColumn5.Width = 28
        '
        'BandedGridColumn26
        '
        Me.BandedGridColumn26.Caption = "پورسانت تعجیل"
        Me.BandedGridColumn26.FieldName = "PTJPrice"
        Me.BandedGridColumn26.Name = "BandedGridColumn26"
        Me.BandedGridColumn26.Visible = True
        Me.BandedGridColumn26.Width = 48
        '
        'gridBand15
        '
        Me.gridBand15.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand15.Caption = "تأکیدی"
        Me.gridBand15.Columns.Add(Me.BandedGridColumn11)
        Me.gridBand15.Columns.Add(Me.BandedGridColumn30)
        Me.gridBand15.Columns.Add(Me.BandedGridColumn33)
        Me.gridBand15.Name = "gridBand15"
        Me.gridBand15.VisibleIndex = 9
        Me.gridBand15.Width = 198
        '
        'BandedGridColumn11
        '
        Me.BandedGridColumn11.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.BandedGridColumn11.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn11.Caption = "مبلغ شرکت های تاکیدی"
        Me.BandedGridColumn11.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn11.FieldName = "TakidPrice"
        Me.BandedGridColumn11.Name = "BandedGridColumn11"
        Me.BandedGridColumn11.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TakidPrice", "{0:N0}")})
        Me.BandedGridColumn11.Visible = True
        Me.BandedGridColumn11.Width = 72
        '
        'BandedGridColumn30
        '
        Me.BandedGridColumn30.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.BandedGridColumn30.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn30.Caption = "ردیف آیین نامه تأکیدی"
        Me.BandedGridColumn30.DisplayFormat.FormatString = "N2"
        Me.BandedGridColumn30.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn30.FieldName = "TakidAAmount"
        Me.BandedGridColumn30.Name = "BandedGridColumn30"
        Me.BandedGridColumn30.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn30.Visible = True
        Me.BandedGridColumn30.Width = 51
        '
        'BandedGridColumn33
        '
        Me.BandedGridColumn33.Caption = "پورسانت شرکت های تاکیدی"
        Me.BandedGridColumn33.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn33.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn33.FieldName = "PTakidPrice"
        Me.BandedGridColumn33.Name = "BandedGridColumn33"
        Me.BandedGridColumn33.Visible = True
        '
        'gridBand13
        '
        Me.gridBand13.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand13.Caption = "نیمه ماه"
        Me.gridBand13.Columns.Add(Me.TileViewColumn15)
        Me.gridBand13.Columns.Add(Me.TileViewColumn13)
        Me.gridBand13.Columns.Add(Me.BandedGridColumn27)
        Me.gridBand13.Name = "gridBand13"
        Me.gridBand13.VisibleIndex = 10
        Me.gridBand13.Width = 60
        '
        'TileViewColumn15
        '
        Me.TileViewColumn15.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.TileViewColumn15.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn15.Caption = "جمع نیمه ماه"
        Me.TileViewColumn15.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn15.FieldName = "NimPrice"
        Me.TileViewColumn15.Name = "TileViewColumn15"
        Me.TileViewColumn15.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn15.OptionsColumn.ReadOnly = True
        Me.TileViewColumn15.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NimPrice", "{0:N0}")})
        Me.TileViewColumn15.Visible = True
        Me.TileViewColumn15.Width = 20
        '
        'TileViewColumn13
        '
        Me.TileViewColumn13.AppearanceCell.ForeColor = System.Drawing.Color.Maroon
        Me.TileViewColumn13.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.TileViewColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileViewColumn13.Caption = "ردیف ایین نامه نیمه ماه"
        Me.TileViewColumn13.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn13.FieldName = "NimAAmount"
        Me.TileViewColumn13.Name = "TileViewColumn13"
        Me.TileViewColumn13.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn13.OptionsColumn.ReadOnly = True
        Me.TileViewColumn13.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom)})
        Me.TileViewColumn13.Visible = True
        Me.TileViewColumn13.Width = 20
        '
        'BandedGridColumn27
        '
        Me.BandedGridColumn27.Caption = "پورسانت نیمه ماه"
        Me.BandedGridColumn27.FieldName = "PNimPrice"
        Me.BandedGridColumn27.Name = "BandedGridColumn27"
        Me.BandedGridColumn27.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PNimPrice", "{0:N0}")})
        Me.BandedGridColumn27.Visible = True
        Me.BandedGridColumn27.Width = 20
        '
        'gridBand10
        '
        Me.gridBand10.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand10.Caption = "سایر"
        Me.gridBand10.Columns.Add(Me.BandedGridColumn17)
        Me.gridBand10.Columns.Add(Me.BandedGridColumn12)
        Me.gridBand10.Columns.Add(Me.BandedGridColumn13)
        Me.gridBand10.Name = "gridBand10"
        Me.gridBand10.VisibleIndex = 11
        Me.gridBand10.Width = 60
        '
        'BandedGridColumn17
        '
        Me.BandedGridColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn17.Caption = "عوامل فروش"
        Me.BandedGridColumn17.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn17.FieldName = "AVPrice"
        Me.BandedGridColumn17.Name = "BandedGridColumn17"
        Me.BandedGridColumn17.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "AVPrice", "{0:N0}")})
        Me.BandedGridColumn17.Visible = True
        Me.BandedGridColumn17.Width = 20
        '
        'BandedGridColumn12
        '
        Me.BandedGridColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn12.Caption = "پورسانت پاداش ویژه"
        Me.BandedGridColumn12.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn12.FieldName = "VjPrice"
        Me.BandedGridColumn12.Name = "BandedGridColumn12"
        Me.BandedGridColumn12.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "VjPrice", "{0:N0}")})
        Me.BandedGridColumn12.Visible = True
        Me.BandedGridColumn12.Width = 20
        '
        'BandedGridColumn13
        '
        Me.BandedGridColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn13.Caption = "مبلغ علی الحساب"
        Me.BandedGridColumn13.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn13.FieldName = "AlPrice"
        Me.BandedGridColumn13.Name = "BandedGridColumn13"
        Me.BandedGridColumn13.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "AlPrice", "{0:N0}")})
        Me.BandedGridColumn13.Visible = True
        Me.BandedGridColumn13.Width = 20
        '
        'gridBand8
        '
        Me.gridBand8.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand8.Caption = "پرداختی"
        Me.gridBand8.Columns.Add(Me.BandedGridColumn14)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn15)
        Me.gridBand8.Name = "gridBand8"
        Me.gridBand8.VisibleIndex = 12
        Me.gridBand8.Width = 40
        '
        'BandedGridColumn14
        '
        Me.BandedGridColumn14.AppearanceCell.ForeColor = System.Drawing.Color.MediumBlue
        Me.BandedGridColumn14.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn14.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn14.Caption = "جمع پور سانت"
        Me.BandedGridColumn14.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn14.FieldName = "PSumPrice"
        Me.BandedGridColumn14.Name = "BandedGridColumn14"
        Me.BandedGridColumn14.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn14.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PSumPrice", "{0:N0}")})
        Me.BandedGridColumn14.Visible = True
        Me.BandedGridColumn14.Width = 20
        '
        'BandedGridColumn15
        '
        Me.BandedGridColumn15.AppearanceCell.ForeColor = System.Drawing.Color.MediumBlue
        Me.BandedGridColumn15.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn15.Caption = "مبلغ پورسانت دریافتی"
        Me.BandedGridColumn15.DisplayFormat.FormatString = "N0"
        Me.BandedGridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn15.FieldName = "PTotalPrice"
        Me.BandedGridColumn15.Name = "BandedGridColumn15"
        Me.BandedGridColumn15.OptionsColumn.ReadOnly = True
        Me.BandedGridColumn15.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PTotalPrice", "{0:N0}")})
        Me.BandedGridColumn15.Visible = True
        Me.BandedGridColumn15.Width = 20
        '
        'gridBand14
        '
        Me.gridBand14.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand14.Caption = "توضیحات"
        Me.gridBand14.Columns.Add(Me.BandedGridColumn29)
        Me.gridBand14.Name = "gridBand14"
        Me.gridBand14.VisibleIndex = 13
        Me.gridBand14.Width = 20
        '
        'BandedGridColumn29
        '
        Me.BandedGridColumn29.Caption = "توضیحات"
        Me.BandedGridColumn29.FieldName = "Description"
        Me.BandedGridColumn29.Name = "BandedGridColumn29"
        Me.BandedGridColumn29.Visible = True
        Me.BandedGridColumn29.Width = 20
        '
        'BandedGridColumn16
        '
        Me.BandedGridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn16.Caption = "شعبه"
        Me.BandedGridColumn16.FieldName = "InvName"
        Me.BandedGridColumn16.Name = "BandedGridColumn16"
        Me.BandedGridColumn16.OptionsColumn.ReadOnly = True
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'GroupBox3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox3.Controls.Add(Me.Command2)
        Me.GroupBox3.Controls.Add(Me.cmdNew)
        Me.GroupBox3.Controls.Add(Me.ChkBarcode)
        Me.GroupBox3.Controls.Add(Me.cmdSave)
        Me.GroupBox3.Controls.Add(Me.CmdChapAward)
        Me.GroupBox3.Controls.Add(Me.ExpExcel)
        Me.GroupBox3.Controls.Add(Me.ExpWord)
        Me.GroupBox3.Controls.Add(Me.CmdRet)
        Me.GroupBox3.Controls.Add(Me.cmdChap)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.Location = New System.Drawing.Point(0, 42)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(244, 218)
        Me.GroupBox3.TabIndex = 87
        Me.GroupBox3.TabStop = False
        '
        'Command2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Command2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(123, 17)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(55, 32)
        Me.Command2.TabIndex = 6
        Me.Command2.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdNew, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(63, 16)
        Me.cmdNew.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(55, 32)
        Me.cmdNew.TabIndex = 5
        Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNew.UseVisualStyleBackColor = False
        Me.cmdNew.Visible = False
        '
        'ChkBarcode
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ChkBarcode, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkBarcode.AutoSize = True
        Me.ChkBarcode.BackColor = System.Drawing.Color.Transparent
        Me.ChkBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkBarcode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBarcode.Checked = True
        Me.ChkBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBarcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkBarcode.ForeColor = System.Drawing.Color.Maroon
        Me.ChkBarcode.Location = New System.Drawing.Point(10, 86)
        Me.ChkBarcode.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(88, 17)
        Me.ChkBarcode.TabIndex = 74
        Me.ChkBarcode.Text = "آیین نامه ها"
        Me.ChkBarcode.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ChkBarcode.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.cmdSave, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(183, 17)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(55, 32)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSave.UseVisualStyleBackColor = False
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
        Me.CmdChapAward.Location = New System.Drawing.Point(4, 16)
        Me.CmdChapAward.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdChapAward.Name = "CmdChapAward"
        Me.CmdChapAward.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdChapAward.Size = New System.Drawing.Size(55, 32)
        Me.CmdChapAward.TabIndex = 71
        Me.DefaultToolTipController1.SetToolTip(Me.CmdChapAward, "چاپ جوایز")
        Me.CmdChapAward.UseVisualStyleBackColor = False
        Me.CmdChapAward.Visible = False
        '
        'ExpExcel
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ExpExcel, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ExpExcel.BackColor = System.Drawing.Color.Ivory
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(184, 55)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(55, 32)
        Me.ExpExcel.TabIndex = 67
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'ExpWord
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ExpWord, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ExpWord.BackColor = System.Drawing.Color.Ivory
        Me.ExpWord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpWord.Image = CType(resources.GetObject("ExpWord.Image"), System.Drawing.Image)
        Me.ExpWord.Location = New System.Drawing.Point(123, 55)
        Me.ExpWord.Name = "ExpWord"
        Me.ExpWord.Size = New System.Drawing.Size(55, 32)
        Me.ExpWord.TabIndex = 68
        Me.ExpWord.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.CmdRet, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.Font = New System.Drawing.Font("Arial", 9.857143!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRet.ForeColor = System.Drawing.Color.Maroon
        Me.CmdRet.Location = New System.Drawing.Point(31, 121)
        Me.CmdRet.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(197, 32)
        Me.CmdRet.TabIndex = 9
        Me.CmdRet.Text = "بازیابی اطلاعات"
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRet.UseVisualStyleBackColor = False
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
        Me.cmdChap.Location = New System.Drawing.Point(63, 55)
        Me.cmdChap.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChap.Size = New System.Drawing.Size(55, 32)
        Me.cmdChap.TabIndex = 69
        Me.DefaultToolTipController1.SetToolTip(Me.cmdChap, "چاپ فرم")
        Me.cmdChap.UseVisualStyleBackColor = False
        Me.cmdChap.Visible = False
        '
        'GroupBox2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox2.Controls.Add(Me.txtNimeMah)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.txtholidays)
        Me.GroupBox2.Controls.Add(Me.TxtInvName)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.GrpDateVosol)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtFinancyear)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox2.Location = New System.Drawing.Point(313, 42)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(679, 218)
        Me.GroupBox2.TabIndex = 86
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "شرایط"
        '
        'txtNimeMah
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtNimeMah, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtNimeMah.AllowPromptAsInput = False
        Me.txtNimeMah.BackColor = System.Drawing.SystemColors.Info
        Me.txtNimeMah.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNimeMah.Location = New System.Drawing.Point(418, 52)
        Me.txtNimeMah.Mask = "####/##/##"
        Me.txtNimeMah.Name = "txtNimeMah"
        Me.txtNimeMah.ReadOnly = True
        Me.txtNimeMah.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNimeMah.Size = New System.Drawing.Size(74, 22)
        Me.txtNimeMah.TabIndex = 90
        Me.txtNimeMah.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label11
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label11, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(504, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "نیمه ماه:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox6.Controls.Add(Me.txtTakidTypeDsc)
        Me.GroupBox6.Controls.Add(Me.txtTakidTypeNo)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.txtTakidRDBaseNo)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.txtTypeDsc)
        Me.GroupBox6.Controls.Add(Me.txtTypeNo)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtRDBaseNo)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(10, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(397, 87)
        Me.GroupBox6.TabIndex = 88
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "تعیین مبناها"
        '
        'txtTakidTypeDsc
        '
        Me.txtTakidTypeDsc.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTakidTypeDsc, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTakidTypeDsc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtTakidTypeDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakidTypeDsc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTakidTypeDsc.Enabled = False
        Me.txtTakidTypeDsc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakidTypeDsc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTakidTypeDsc.Location = New System.Drawing.Point(103, 53)
        Me.txtTakidTypeDsc.MaxLength = 0
        Me.txtTakidTypeDsc.Name = "txtTakidTypeDsc"
        Me.txtTakidTypeDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTakidTypeDsc.Size = New System.Drawing.Size(179, 22)
        Me.txtTakidTypeDsc.TabIndex = 89
        Me.txtTakidTypeDsc.TabStop = False
        Me.txtTakidTypeDsc.Text = "هدف کالاي تاکيدي"
        '
        'txtTakidTypeNo
        '
        Me.txtTakidTypeNo.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTakidTypeNo, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTakidTypeNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTakidTypeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakidTypeNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTakidTypeNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakidTypeNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTakidTypeNo.Location = New System.Drawing.Point(287, 53)
        Me.txtTakidTypeNo.MaxLength = 0
        Me.txtTakidTypeNo.Name = "txtTakidTypeNo"
        Me.txtTakidTypeNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTakidTypeNo.Size = New System.Drawing.Size(36, 22)
        Me.txtTakidTypeNo.TabIndex = 87
        Me.txtTakidTypeNo.TabStop = False
        Me.txtTakidTypeNo.Text = "130"
        Me.txtTakidTypeNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label8, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(327, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "نوع تاکیدی:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTakidRDBaseNo
        '
        Me.txtTakidRDBaseNo.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTakidRDBaseNo, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTakidRDBaseNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTakidRDBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakidRDBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTakidRDBaseNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakidRDBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTakidRDBaseNo.Location = New System.Drawing.Point(6, 53)
        Me.txtTakidRDBaseNo.MaxLength = 0
        Me.txtTakidRDBaseNo.Name = "txtTakidRDBaseNo"
        Me.txtTakidRDBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTakidRDBaseNo.Size = New System.Drawing.Size(48, 22)
        Me.txtTakidRDBaseNo.TabIndex = 86
        Me.txtTakidRDBaseNo.TabStop = False
        Me.txtTakidRDBaseNo.Text = "0"
        Me.txtTakidRDBaseNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label9, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(55, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "شماره:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTypeDsc
        '
        Me.txtTypeDsc.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTypeDsc, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTypeDsc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtTypeDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeDsc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeDsc.Enabled = False
        Me.txtTypeDsc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypeDsc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeDsc.Location = New System.Drawing.Point(103, 20)
        Me.txtTypeDsc.MaxLength = 0
        Me.txtTypeDsc.Name = "txtTypeDsc"
        Me.txtTypeDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTypeDsc.Size = New System.Drawing.Size(179, 22)
        Me.txtTypeDsc.TabIndex = 84
        Me.txtTypeDsc.TabStop = False
        Me.txtTypeDsc.Text = "پيش بيني  فروش و وصول ويزيتور"
        '
        'txtTypeNo
        '
        Me.txtTypeNo.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtTypeNo, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtTypeNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTypeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypeNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeNo.Location = New System.Drawing.Point(287, 20)
        Me.txtTypeNo.MaxLength = 0
        Me.txtTypeNo.Name = "txtTypeNo"
        Me.txtTypeNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTypeNo.Size = New System.Drawing.Size(36, 22)
        Me.txtTypeNo.TabIndex = 82
        Me.txtTypeNo.TabStop = False
        Me.txtTypeNo.Text = "113"
        Me.txtTypeNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(327, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "نوع هدف:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRDBaseNo
        '
        Me.txtRDBaseNo.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtRDBaseNo, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtRDBaseNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtRDBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRDBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRDBaseNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRDBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRDBaseNo.Location = New System.Drawing.Point(6, 20)
        Me.txtRDBaseNo.MaxLength = 0
        Me.txtRDBaseNo.Name = "txtRDBaseNo"
        Me.txtRDBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRDBaseNo.Size = New System.Drawing.Size(48, 22)
        Me.txtRDBaseNo.TabIndex = 77
        Me.txtRDBaseNo.TabStop = False
        Me.txtRDBaseNo.Text = "0"
        Me.txtRDBaseNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label5, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(55, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "شماره:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox5, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox5.Controls.Add(Me.TxtSaleBFdate)
        Me.GroupBox5.Controls.Add(Me.TxtSaleBTdate)
        Me.GroupBox5.Controls.Add(Me.LabelControl3)
        Me.GroupBox5.Controls.Add(Me.LabelControl4)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(411, 131)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(268, 48)
        Me.GroupBox5.TabIndex = 87
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "تاریخ برگشتی"
        '
        'TxtSaleBFdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtSaleBFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtSaleBFdate.AllowPromptAsInput = False
        Me.TxtSaleBFdate.BackColor = System.Drawing.SystemColors.Info
        Me.TxtSaleBFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaleBFdate.Location = New System.Drawing.Point(135, 15)
        Me.TxtSaleBFdate.Mask = "####/##/##"
        Me.TxtSaleBFdate.Name = "TxtSaleBFdate"
        Me.TxtSaleBFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSaleBFdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtSaleBFdate.TabIndex = 59
        Me.TxtSaleBFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtSaleBTdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtSaleBTdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtSaleBTdate.AllowPromptAsInput = False
        Me.TxtSaleBTdate.BackColor = System.Drawing.SystemColors.Info
        Me.TxtSaleBTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaleBTdate.Location = New System.Drawing.Point(7, 15)
        Me.TxtSaleBTdate.Mask = "####/##/##"
        Me.TxtSaleBTdate.Name = "TxtSaleBTdate"
        Me.TxtSaleBTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSaleBTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtSaleBTdate.TabIndex = 61
        Me.TxtSaleBTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(214, 19)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl3.TabIndex = 58
        Me.LabelControl3.Text = "از تاریخ "
        Me.LabelControl3.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(89, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl4.TabIndex = 60
        Me.LabelControl4.Text = "تا تاریخ"
        Me.LabelControl4.Visible = False
        '
        'GroupBox4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.txtIncGood)
        Me.GroupBox4.Controls.Add(Me.TxtIncCust)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(10, 109)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(397, 83)
        Me.GroupBox4.TabIndex = 86
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "حدود افزایشی"
        '
        'Label3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(109, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(144, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "ریال حد افزایشی مشتری:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIncGood
        '
        Me.txtIncGood.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtIncGood, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtIncGood.BackColor = System.Drawing.SystemColors.Info
        Me.txtIncGood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncGood.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIncGood.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncGood.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncGood.Location = New System.Drawing.Point(6, 48)
        Me.txtIncGood.MaxLength = 0
        Me.txtIncGood.Name = "txtIncGood"
        Me.txtIncGood.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIncGood.Size = New System.Drawing.Size(97, 22)
        Me.txtIncGood.TabIndex = 90
        Me.txtIncGood.TabStop = False
        Me.txtIncGood.Text = "20"
        Me.txtIncGood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIncCust
        '
        Me.TxtIncCust.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtIncCust, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtIncCust.BackColor = System.Drawing.SystemColors.Info
        Me.TxtIncCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIncCust.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtIncCust.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIncCust.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtIncCust.Location = New System.Drawing.Point(6, 14)
        Me.TxtIncCust.MaxLength = 0
        Me.TxtIncCust.Name = "TxtIncCust"
        Me.TxtIncCust.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIncCust.Size = New System.Drawing.Size(97, 22)
        Me.TxtIncCust.TabIndex = 88
        Me.TxtIncCust.TabStop = False
        Me.TxtIncCust.Text = "30000000"
        Me.TxtIncCust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label6, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(109, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(126, 13)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "تعداد حد افزایشی کالا:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtholidays
        '
        Me.txtholidays.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtholidays, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtholidays.BackColor = System.Drawing.SystemColors.Info
        Me.txtholidays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtholidays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtholidays.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtholidays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtholidays.Location = New System.Drawing.Point(562, 53)
        Me.txtholidays.MaxLength = 0
        Me.txtholidays.Name = "txtholidays"
        Me.txtholidays.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtholidays.Size = New System.Drawing.Size(37, 22)
        Me.txtholidays.TabIndex = 79
        Me.txtholidays.TabStop = False
        Me.txtholidays.Text = "4"
        Me.txtholidays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtInvName
        '
        Me.TxtInvName.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtInvName, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtInvName.BackColor = System.Drawing.SystemColors.Menu
        Me.TxtInvName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInvName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInvName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInvName.Location = New System.Drawing.Point(411, 17)
        Me.TxtInvName.MaxLength = 0
        Me.TxtInvName.Name = "TxtInvName"
        Me.TxtInvName.ReadOnly = True
        Me.TxtInvName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtInvName.Size = New System.Drawing.Size(134, 22)
        Me.TxtInvName.TabIndex = 85
        Me.TxtInvName.TabStop = False
        Me.TxtInvName.Text = "شعبه"
        Me.ToolTip1.SetToolTip(Me.TxtInvName, "این تاریخ در نوع هدف مشخص باید گردد")
        '
        'GroupBox1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupBox1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupBox1.Controls.Add(Me.TxtRecFdate)
        Me.GroupBox1.Controls.Add(Me.TxtRecTdate)
        Me.GroupBox1.Controls.Add(Me.LabelControl1)
        Me.GroupBox1.Controls.Add(Me.LabelControl2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(411, 183)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(268, 54)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تاریخ وصول"
        '
        'TxtRecFdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtRecFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtRecFdate.AllowPromptAsInput = False
        Me.TxtRecFdate.BackColor = System.Drawing.SystemColors.Info
        Me.TxtRecFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRecFdate.Location = New System.Drawing.Point(135, 17)
        Me.TxtRecFdate.Mask = "####/##/##"
        Me.TxtRecFdate.Name = "TxtRecFdate"
        Me.TxtRecFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRecFdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtRecFdate.TabIndex = 59
        Me.TxtRecFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtRecTdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtRecTdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtRecTdate.AllowPromptAsInput = False
        Me.TxtRecTdate.BackColor = System.Drawing.SystemColors.Info
        Me.TxtRecTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRecTdate.Location = New System.Drawing.Point(7, 17)
        Me.TxtRecTdate.Mask = "####/##/##"
        Me.TxtRecTdate.Name = "TxtRecTdate"
        Me.TxtRecTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRecTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtRecTdate.TabIndex = 61
        Me.TxtRecTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(218, 21)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 58
        Me.LabelControl1.Text = "از تاریخ "
        Me.LabelControl1.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(86, 21)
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
        Me.GrpDateVosol.Location = New System.Drawing.Point(411, 75)
        Me.GrpDateVosol.Name = "GrpDateVosol"
        Me.GrpDateVosol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDateVosol.Size = New System.Drawing.Size(265, 53)
        Me.GrpDateVosol.TabIndex = 85
        Me.GrpDateVosol.TabStop = False
        Me.GrpDateVosol.Text = "تاریخ فروش"
        '
        'TxtSaleFdate
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TxtSaleFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtSaleFdate.AllowPromptAsInput = False
        Me.TxtSaleFdate.BackColor = System.Drawing.SystemColors.Info
        Me.TxtSaleFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaleFdate.Location = New System.Drawing.Point(134, 20)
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
        Me.TxtSaleTdate.BackColor = System.Drawing.SystemColors.Info
        Me.TxtSaleTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSaleTdate.Location = New System.Drawing.Point(6, 20)
        Me.TxtSaleTdate.Mask = "####/##/##"
        Me.TxtSaleTdate.Name = "TxtSaleTdate"
        Me.TxtSaleTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSaleTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtSaleTdate.TabIndex = 61
        Me.TxtSaleTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateF.Appearance.Options.UseBackColor = True
        Me.LbtDocDateF.Appearance.Options.UseFont = True
        Me.LbtDocDateF.Location = New System.Drawing.Point(214, 24)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(41, 13)
        Me.LbtDocDateF.TabIndex = 58
        Me.LbtDocDateF.Text = "از تاریخ "
        Me.LbtDocDateF.Visible = False
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateTo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateTo.Appearance.Options.UseBackColor = True
        Me.LbtDocDateTo.Appearance.Options.UseFont = True
        Me.LbtDocDateTo.Location = New System.Drawing.Point(86, 24)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(37, 13)
        Me.LbtDocDateTo.TabIndex = 60
        Me.LbtDocDateTo.Text = "تا تاریخ"
        Me.LbtDocDateTo.Visible = False
        '
        'Label10
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label10, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(605, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 78
        Me.Label10.Text = "تعداد تعطیل:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFinancyear
        '
        Me.txtFinancyear.AcceptsReturn = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.txtFinancyear, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtFinancyear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancyear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancyear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinancyear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancyear.Location = New System.Drawing.Point(591, 17)
        Me.txtFinancyear.MaxLength = 0
        Me.txtFinancyear.Name = "txtFinancyear"
        Me.txtFinancyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancyear.Size = New System.Drawing.Size(48, 22)
        Me.txtFinancyear.TabIndex = 54
        Me.txtFinancyear.TabStop = False
        Me.txtFinancyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(643, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "سال:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(550, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "  شعبه:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'WindowsUIButtonPanel1
        '
        Me.WindowsUIButtonPanel1.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Copy", True, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Paste", True, WindowsUIButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False)})
        Me.WindowsUIButtonPanel1.ContentAlignment = System.Drawing.ContentAlignment.TopRight
        Me.WindowsUIButtonPanel1.Controls.Add(Me.GrpDoc)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.Report1)
        Me.WindowsUIButtonPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WindowsUIButtonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.WindowsUIButtonPanel1.Name = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.Size = New System.Drawing.Size(992, 42)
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
        Me.GrpDoc.Location = New System.Drawing.Point(542, 0)
        Me.GrpDoc.Name = "GrpDoc"
        Me.GrpDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDoc.Size = New System.Drawing.Size(178, 28)
        Me.GrpDoc.TabIndex = 73
        Me.GrpDoc.TabStop = False
        Me.GrpDoc.Text = "سند حسابداری"
        Me.GrpDoc.Visible = False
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
        'Report1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.Report1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(872, 24)
        Me.Report1.Margin = New System.Windows.Forms.Padding(2)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 70
        Me.Report1.Tag = "No"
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
        Me.SplitMainer.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMainer.Panel2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitMainer.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitMainer.Panel2.Controls.Add(Me.GridAein)
        Me.SplitMainer.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMainer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMainer.Size = New System.Drawing.Size(1358, 598)
        Me.SplitMainer.SplitterDistance = 992
        Me.SplitMainer.TabIndex = 1
        '
        'GridAein
        '
        Me.GridAein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAein.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GridAein.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GridAein.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GridAein.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.GridAein.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.GridAein.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.GridAein.Location = New System.Drawing.Point(0, 0)
        Me.GridAein.MainView = Me.GvAein
        Me.GridAein.Margin = New System.Windows.Forms.Padding(2)
        Me.GridAein.Name = "GridAein"
        Me.GridAein.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridAein.Size = New System.Drawing.Size(362, 598)
        Me.GridAein.TabIndex = 194
        Me.GridAein.UseEmbeddedNavigator = True
        Me.GridAein.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GvAein})
        '
        'GvAein
        '
        Me.GvAein.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand4, Me.GridBand5, Me.GridBand6, Me.GridBand7})
        Me.GvAein.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.ClSopType, Me.ClSopTypeName, Me.ClSopName, Me.ClSopAmount, Me.ClSopAmountType, Me.ClSopMinAmount, Me.ClSopMaxAmount})
        Me.GvAein.GridControl = Me.GridAein
        Me.GvAein.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Custom, "EstemhalPrice/SalePrice", Nothing, "")})
        Me.GvAein.Name = "GvAein"
        Me.GvAein.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GvAein.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GvAein.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.GvAein.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GvAein.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        Me.GvAein.OptionsClipboard.PasteMode = CType(1, DevExpress.Export.PasteMode)
        Me.GvAein.OptionsDetail.SmartDetailHeight = True
        Me.GvAein.OptionsPrint.AllowMultilineHeaders = True
        Me.GvAein.OptionsPrint.PrintPreview = True
        Me.GvAein.OptionsPrint.RtfReportFooter = resources.GetString("GvAein.OptionsPrint.RtfReportFooter")
        Me.GvAein.OptionsPrint.RtfReportHeader = resources.GetString("GvAein.OptionsPrint.RtfReportHeader")
        Me.GvAein.OptionsView.ColumnAutoWidth = True
        Me.GvAein.OptionsView.ShowFooter = True
        Me.GvAein.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GvAein.OptionsView.ShowGroupPanel = False
        Me.GvAein.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
        Me.GvAein.RowHeight = 30
        '
        'GridBand4
        '
        Me.GridBand4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand4.Caption = "نوع آیین نامه"
        Me.GridBand4.Columns.Add(Me.ClSopType)
        Me.GridBand4.Columns.Add(Me.ClSopName)
        Me.GridBand4.Name = "GridBand4"
        Me.GridBand4.VisibleIndex = 0
        Me.GridBand4.Width = 158
        '
        'ClSopType
        '
        Me.ClSopType.Caption = "کدنوع"
        Me.ClSopType.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ClSopType.FieldName = "SopType"
        Me.ClSopType.Name = "ClSopType"
        Me.ClSopType.Visible = True
        Me.ClSopType.Width = 62
        '
        'ClSopName
        '
        Me.ClSopName.Caption = "نام "
        Me.ClSopName.FieldName = "SopName"
        Me.ClSopName.Name = "ClSopName"
        Me.ClSopName.Visible = True
        Me.ClSopName.Width = 96
        '
        'GridBand5
        '
        Me.GridBand5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand5.Caption = "مشخصات"
        Me.GridBand5.Columns.Add(Me.ClSopTypeName)
        Me.GridBand5.Name = "GridBand5"
        Me.GridBand5.VisibleIndex = 1
        Me.GridBand5.Width = 303
        '
        'ClSopTypeName
        '
        Me.ClSopTypeName.Caption = "نوع"
        Me.ClSopTypeName.FieldName = "SopTypeName"
        Me.ClSopTypeName.Name = "ClSopTypeName"
        Me.ClSopTypeName.Visible = True
        Me.ClSopTypeName.Width = 303
        '
        'GridBand6
        '
        Me.GridBand6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand6.Caption = "مقدار"
        Me.GridBand6.Columns.Add(Me.ClSopAmount)
        Me.GridBand6.Columns.Add(Me.ClSopAmountType)
        Me.GridBand6.Name = "GridBand6"
        Me.GridBand6.VisibleIndex = 2
        Me.GridBand6.Width = 277
        '
        'ClSopAmount
        '
        Me.ClSopAmount.Caption = "مقدار"
        Me.ClSopAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ClSopAmount.FieldName = "SopAmount"
        Me.ClSopAmount.Name = "ClSopAmount"
        Me.ClSopAmount.Visible = True
        Me.ClSopAmount.Width = 84
        '
        'ClSopAmountType
        '
        Me.ClSopAmountType.Caption = "نوع مقدار"
        Me.ClSopAmountType.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ClSopAmountType.FieldName = "SopAmountType"
        Me.ClSopAmountType.Name = "ClSopAmountType"
        Me.ClSopAmountType.Visible = True
        Me.ClSopAmountType.Width = 193
        '
        'GridBand7
        '
        Me.GridBand7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand7.Caption = "محدوده"
        Me.GridBand7.Columns.Add(Me.ClSopMaxAmount)
        Me.GridBand7.Columns.Add(Me.ClSopMinAmount)
        Me.GridBand7.Name = "GridBand7"
        Me.GridBand7.VisibleIndex = 3
        Me.GridBand7.Width = 302
        '
        'ClSopMaxAmount
        '
        Me.ClSopMaxAmount.Caption = "حد پایین"
        Me.ClSopMaxAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ClSopMaxAmount.FieldName = "SopMaxAmount"
        Me.ClSopMaxAmount.Name = "ClSopMaxAmount"
        Me.ClSopMaxAmount.Visible = True
        Me.ClSopMaxAmount.Width = 149
        '
        'ClSopMinAmount
        '
        Me.ClSopMinAmount.Caption = "حد بالا"
        Me.ClSopMinAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ClSopMinAmount.FieldName = "SopMinAmount"
        Me.ClSopMinAmount.Name = "ClSopMinAmount"
        Me.ClSopMinAmount.Visible = True
        Me.ClSopMinAmount.Width = 153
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
        'frmVisPorsant
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1358, 598)
        Me.Controls.Add(Me.SplitMainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmVisPorsant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "پورسانت ویزیتورها"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpDateVosol.ResumeLayout(False)
        Me.GrpDateVosol.PerformLayout()
        Me.WindowsUIButtonPanel1.ResumeLayout(False)
        Me.GrpDoc.ResumeLayout(False)
        Me.GrpDoc.PerformLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMainer.Panel1.ResumeLayout(False)
        Me.SplitMainer.Panel2.ResumeLayout(False)
        CType(Me.SplitMainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMainer.ResumeLayout(False)
        CType(Me.GridAein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GvAein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
