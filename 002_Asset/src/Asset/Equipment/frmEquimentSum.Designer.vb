Namespace Asset.Equipment

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEquimentSum
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEquimentSum))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.errText = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.EqList = New DevExpress.XtraGrid.GridControl()
        Me.dgvEquiment = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.GridColumn18 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RGBuy = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BTNSum = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnRefresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnCalclator = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnDelUseDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnReturn = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.btncalc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnret = New DevExpress.XtraBars.BarButtonItem()
        Me.dtpFromDate = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.dtptoDate = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarToggleSwitchItem1 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarCheckItem3 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem4 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BarEditItem5 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarEditItem6 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarEditItem7 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup3 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarEditItem8 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.OptMode = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup4 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RP1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RP2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        CType(Me.errText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEquiment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RGBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'errText
        '
        Me.errText.ContainerControl = Me
        '
        'EqList
        '
        Me.EqList.AllowDrop = True
        Me.EqList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EqList.EmbeddedNavigator.AllowDrop = True
        Me.EqList.Location = New System.Drawing.Point(0, 143)
        Me.EqList.MainView = Me.dgvEquiment
        Me.EqList.Name = "EqList"
        Me.EqList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EqList.Size = New System.Drawing.Size(1362, 314)
        Me.EqList.TabIndex = 45
        Me.EqList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvEquiment})
        '
        'dgvEquiment
        '
        Me.dgvEquiment.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvEquiment.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.dgvEquiment.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.GridColumn18, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.BandedGridColumn1, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn14, Me.GridColumn8, Me.GridColumn9, Me.GridColumn20, Me.GridColumn10, Me.GridColumn11, Me.GridColumn19, Me.GridColumn13, Me.GridColumn1, Me.GridColumn16, Me.GridColumn15, Me.GridColumn17, Me.BandedGridColumn2})
        Me.dgvEquiment.GridControl = Me.EqList
        Me.dgvEquiment.GroupPanelText = "ستون مورد نظر را انتخاب کرده و به این بخش هدایت کنید"
        Me.dgvEquiment.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "dj", Me.GridColumn8, "")})
        Me.dgvEquiment.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.dgvEquiment.Name = "dgvEquiment"
        Me.dgvEquiment.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.dgvEquiment.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.dgvEquiment.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.dgvEquiment.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.dgvEquiment.OptionsFilter.ShowAllTableValuesInFilterPopup = True
        Me.dgvEquiment.OptionsFilter.UseNewCustomFilterDialog = True
        Me.dgvEquiment.OptionsFind.FindNullPrompt = "متن مورد نظر جهت جستجو را در این بخش وارد کنید ..."
        Me.dgvEquiment.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.dgvEquiment.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Me.dgvEquiment.OptionsView.ShowFooter = True
        Me.dgvEquiment.OptionsView.ShowGroupExpandCollapseButtons = False
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "لیست اموال و دارائی"
        Me.GridBand1.Columns.Add(Me.GridColumn18)
        Me.GridBand1.Columns.Add(Me.GridColumn2)
        Me.GridBand1.Columns.Add(Me.GridColumn3)
        Me.GridBand1.Columns.Add(Me.GridColumn4)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn1)
        Me.GridBand1.Columns.Add(Me.GridColumn5)
        Me.GridBand1.Columns.Add(Me.GridColumn6)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn2)
        Me.GridBand1.Columns.Add(Me.GridColumn7)
        Me.GridBand1.Columns.Add(Me.GridColumn14)
        Me.GridBand1.Columns.Add(Me.GridColumn8)
        Me.GridBand1.Columns.Add(Me.GridColumn9)
        Me.GridBand1.Columns.Add(Me.GridColumn10)
        Me.GridBand1.Columns.Add(Me.GridColumn11)
        Me.GridBand1.Columns.Add(Me.GridColumn19)
        Me.GridBand1.Columns.Add(Me.GridColumn13)
        Me.GridBand1.Columns.Add(Me.GridColumn1)
        Me.GridBand1.Columns.Add(Me.GridColumn20)
        Me.GridBand1.Columns.Add(Me.GridColumn15)
        Me.GridBand1.Columns.Add(Me.GridColumn16)
        Me.GridBand1.Columns.Add(Me.GridColumn17)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 1146
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "انتخاب"
        Me.GridColumn18.FieldName = "sel"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.GridColumn18.Visible = True
        Me.GridColumn18.Width = 70
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "شماره پلاک"
        Me.GridColumn2.FieldName = "bh"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.Width = 70
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "نام دارایی"
        Me.GridColumn3.FieldName = "mc"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.Width = 70
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "مدل"
        Me.GridColumn4.FieldName = "xh"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Width = 70
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "سرفصل طبقه دارایی"
        Me.BandedGridColumn1.FieldName = "category"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Visible = True
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "طبقه دارایی"
        Me.GridColumn5.FieldName = "zclb"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Width = 70
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "روش"
        Me.GridColumn6.FieldName = "zjff"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Width = 70
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "وضعیت مصرف"
        Me.BandedGridColumn2.FieldName = "syqk"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "تاریخ بهره برداری"
        Me.GridColumn7.FieldName = "rzrq"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.Width = 92
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "تاریخ محاسبه"
        Me.GridColumn14.FieldName = "cdate"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn14.Visible = True
        Me.GridColumn14.Width = 77
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "خرید دارایی"
        Me.GridColumn8.DisplayFormat.FormatString = "n0"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn8.FieldName = "dj"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "dj", "{0:n0}")})
        Me.GridColumn8.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn8.Visible = True
        Me.GridColumn8.Width = 64
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "ارزش دفتری"
        Me.GridColumn9.DisplayFormat.FormatString = "n0"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn9.FieldName = "zcjz"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "zcjz", "{0:n0}")})
        Me.GridColumn9.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn9.Visible = True
        Me.GridColumn9.Width = 64
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "نرخ استهلاک"
        Me.GridColumn10.FieldName = "jczl"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn10.Visible = True
        Me.GridColumn10.Width = 64
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "عمر"
        Me.GridColumn11.FieldName = "nx"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn11.Visible = True
        Me.GridColumn11.Width = 64
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "تعداد روز"
        Me.GridColumn19.FieldName = "day"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn19.Visible = True
        Me.GridColumn19.Width = 58
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "استهلاک دوره"
        Me.GridColumn13.DisplayFormat.FormatString = "n0"
        Me.GridColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn13.FieldName = "price"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "price", "{0:n0}")})
        Me.GridColumn13.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn13.Visible = True
        Me.GridColumn13.Width = 76
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ارزش دفتری جدید"
        Me.GridColumn1.DisplayFormat.FormatString = "n0"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn1.FieldName = "newprice"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "newprice", "{0:n0}")})
        Me.GridColumn1.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn1.Visible = True
        Me.GridColumn1.Width = 91
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "ارزش اسقاط"
        Me.GridColumn20.DisplayFormat.FormatString = "n0"
        Me.GridColumn20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn20.FieldName = "valdispose"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "valdispose", "{0:n0}")})
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "آخرین سند محاسبه"
        Me.GridColumn15.FieldName = "tempdocnocalc"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn15.Visible = True
        Me.GridColumn15.Width = 67
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "آخرین سال محاسبه"
        Me.GridColumn16.FieldName = "docyearcalc"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.GridColumn16.Visible = True
        Me.GridColumn16.Width = 69
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "شمارنده سند استهلاک"
        Me.GridColumn17.FieldName = "idautodoccalc"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Width = 60
        '
        'RGBuy
        '
        Me.RGBuy.ExpandCollapseItem.Id = 0
        Me.RGBuy.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RGBuy.ExpandCollapseItem, Me.BTNSum, Me.BtnExcel, Me.BtnRefresh, Me.BtnCalclator, Me.BtnDelUseDoc, Me.BtnSave, Me.BtnReturn, Me.BtnExit, Me.BarEditItem2, Me.BarEditItem3, Me.btncalc, Me.btnret, Me.dtpFromDate, Me.dtptoDate, Me.BarStaticItem1, Me.BarCheckItem1, Me.BarCheckItem2, Me.BarToggleSwitchItem1, Me.BarCheckItem3, Me.BarCheckItem4, Me.BarEditItem1, Me.BarEditItem4, Me.BarEditItem5, Me.BarEditItem6, Me.BarEditItem7, Me.BarEditItem8, Me.OptMode})
        Me.RGBuy.Location = New System.Drawing.Point(0, 0)
        Me.RGBuy.MaxItemId = 21
        Me.RGBuy.Name = "RGBuy"
        Me.RGBuy.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RGBuy.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemCheckEdit3, Me.RepositoryItemCheckEdit4, Me.RepositoryItemRadioGroup1, Me.RepositoryItemRadioGroup2, Me.RepositoryItemRadioGroup3, Me.RepositoryItemCheckEdit5, Me.RepositoryItemRadioGroup4})
        Me.RGBuy.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2007
        Me.RGBuy.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RGBuy.ShowToolbarCustomizeItem = False
        Me.RGBuy.Size = New System.Drawing.Size(1362, 143)
        Me.RGBuy.Toolbar.ShowCustomizeItem = False
        '
        'BTNSum
        '
        Me.BTNSum.Caption = "پیش محاسبه استهلاک"
        Me.BTNSum.Id = 1
        Me.BTNSum.ImageOptions.Image = CType(resources.GetObject("BTNSum.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNSum.Name = "BTNSum"
        Me.BTNSum.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnExcel
        '
        Me.BtnExcel.Caption = "خروجی اکسل"
        Me.BtnExcel.Id = 3
        Me.BtnExcel.ImageOptions.Image = CType(resources.GetObject("BtnExcel.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Caption = "بازیابی اطلاعات"
        Me.BtnRefresh.Id = 4
        Me.BtnRefresh.ImageOptions.Image = CType(resources.GetObject("BtnRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnCalclator
        '
        Me.BtnCalclator.Caption = "ماشین حساب"
        Me.BtnCalclator.Id = 5
        Me.BtnCalclator.ImageOptions.Image = CType(resources.GetObject("BtnCalclator.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnCalclator.Name = "BtnCalclator"
        Me.BtnCalclator.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnDelUseDoc
        '
        Me.BtnDelUseDoc.Caption = "حذف سند مصرف"
        Me.BtnDelUseDoc.Id = 6
        Me.BtnDelUseDoc.ImageOptions.Image = CType(resources.GetObject("BtnDelUseDoc.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDelUseDoc.Name = "BtnDelUseDoc"
        Me.BtnDelUseDoc.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnSave
        '
        Me.BtnSave.Caption = "ذخیره و صدور سند استهلاک"
        Me.BtnSave.Id = 7
        Me.BtnSave.ImageOptions.Image = CType(resources.GetObject("BtnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnReturn
        '
        Me.BtnReturn.Caption = "برگشت آخرین سند استهلاک"
        Me.BtnReturn.Id = 8
        Me.BtnReturn.ImageOptions.Image = CType(resources.GetObject("BtnReturn.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BtnExit
        '
        Me.BtnExit.Caption = "خروج"
        Me.BtnExit.Id = 9
        Me.BtnExit.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.RepositoryItemCheckEdit1
        Me.BarEditItem2.Id = 2
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "BarEditItem3"
        Me.BarEditItem3.Edit = Me.RepositoryItemCheckEdit2
        Me.BarEditItem3.Id = 3
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'btncalc
        '
        Me.btncalc.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btncalc.Caption = "انتخاب کالاهای دارای شرایط محاسبه استهلاک"
        Me.btncalc.Id = 4
        Me.btncalc.ImageOptions.Image = CType(resources.GetObject("btncalc.ImageOptions.Image"), System.Drawing.Image)
        Me.btncalc.ImageOptions.LargeImage = CType(resources.GetObject("btncalc.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btncalc.Name = "btncalc"
        Me.btncalc.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnret
        '
        Me.btnret.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnret.Caption = "انتخاب کالاهای دارای شرایط برگشت استهلاک"
        Me.btnret.Enabled = False
        Me.btnret.Id = 5
        Me.btnret.ImageOptions.Image = CType(resources.GetObject("btnret.ImageOptions.Image"), System.Drawing.Image)
        Me.btnret.ImageOptions.LargeImage = CType(resources.GetObject("btnret.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnret.Name = "btnret"
        Me.btnret.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.btnret.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Caption = "محاسبه از تاریخ : "
        Me.dtpFromDate.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.dtpFromDate.Edit = Me.RepositoryItemTextEdit1
        Me.dtpFromDate.EditValue = "__/__/____"
        Me.dtpFromDate.EditWidth = 80
        Me.dtpFromDate.Id = 6
        Me.dtpFromDate.Name = "dtpFromDate"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "0000/00/00"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'dtptoDate
        '
        Me.dtptoDate.Caption = "محاسبه تا تاریخ : "
        Me.dtptoDate.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.dtptoDate.Edit = Me.RepositoryItemTextEdit2
        Me.dtptoDate.EditValue = "__/__/____"
        Me.dtptoDate.EditWidth = 80
        Me.dtptoDate.Id = 7
        Me.dtptoDate.Name = "dtptoDate"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "0000/00/00"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "BarStaticItem1"
        Me.BarStaticItem1.Id = 8
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheckItem1.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem1.Id = 9
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.Caption = "BarCheckItem2"
        Me.BarCheckItem2.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheckItem2.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem2.Id = 10
        Me.BarCheckItem2.Name = "BarCheckItem2"
        '
        'BarToggleSwitchItem1
        '
        Me.BarToggleSwitchItem1.Caption = "BarToggleSwitchItem1"
        Me.BarToggleSwitchItem1.Id = 11
        Me.BarToggleSwitchItem1.Name = "BarToggleSwitchItem1"
        '
        'BarCheckItem3
        '
        Me.BarCheckItem3.Caption = "BarCheckItem3"
        Me.BarCheckItem3.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheckItem3.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem3.Id = 12
        Me.BarCheckItem3.ItemClickFireMode = DevExpress.XtraBars.BarItemEventFireMode.Postponed
        Me.BarCheckItem3.Name = "BarCheckItem3"
        '
        'BarCheckItem4
        '
        Me.BarCheckItem4.Caption = "BarCheckItem4"
        Me.BarCheckItem4.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheckItem4.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem4.Id = 13
        Me.BarCheckItem4.Name = "BarCheckItem4"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemCheckEdit3
        Me.BarEditItem1.Id = 14
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        '
        'BarEditItem4
        '
        Me.BarEditItem4.Caption = "BarEditItem4"
        Me.BarEditItem4.Edit = Me.RepositoryItemCheckEdit4
        Me.BarEditItem4.Id = 15
        Me.BarEditItem4.Name = "BarEditItem4"
        '
        'RepositoryItemCheckEdit4
        '
        Me.RepositoryItemCheckEdit4.AutoHeight = False
        Me.RepositoryItemCheckEdit4.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        '
        'BarEditItem5
        '
        Me.BarEditItem5.Caption = "BarEditItem5"
        Me.BarEditItem5.Edit = Me.RepositoryItemRadioGroup1
        Me.BarEditItem5.Id = 16
        Me.BarEditItem5.Name = "BarEditItem5"
        Me.BarEditItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        Me.BarEditItem5.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'BarEditItem6
        '
        Me.BarEditItem6.Caption = "BarEditItem6"
        Me.BarEditItem6.Edit = Me.RepositoryItemRadioGroup2
        Me.BarEditItem6.Id = 17
        Me.BarEditItem6.Name = "BarEditItem6"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'BarEditItem7
        '
        Me.BarEditItem7.Caption = "BarEditItem7"
        Me.BarEditItem7.Edit = Me.RepositoryItemRadioGroup3
        Me.BarEditItem7.Id = 18
        Me.BarEditItem7.Name = "BarEditItem7"
        '
        'RepositoryItemRadioGroup3
        '
        Me.RepositoryItemRadioGroup3.Name = "RepositoryItemRadioGroup3"
        '
        'BarEditItem8
        '
        Me.BarEditItem8.Caption = "BarEditItem8"
        Me.BarEditItem8.Edit = Me.RepositoryItemCheckEdit5
        Me.BarEditItem8.Id = 19
        Me.BarEditItem8.Name = "BarEditItem8"
        '
        'RepositoryItemCheckEdit5
        '
        Me.RepositoryItemCheckEdit5.AutoHeight = False
        Me.RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        '
        'OptMode
        '
        Me.OptMode.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.OptMode.CaptionAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OptMode.Edit = Me.RepositoryItemRadioGroup4
        Me.OptMode.EditValue = CType(1, Short)
        Me.OptMode.EditWidth = 164
        Me.OptMode.Id = 20
        Me.OptMode.Name = "OptMode"
        '
        'RepositoryItemRadioGroup4
        '
        Me.RepositoryItemRadioGroup4.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "برگشت"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "استهلاک")})
        Me.RepositoryItemRadioGroup4.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RepositoryItemRadioGroup4.Name = "RepositoryItemRadioGroup4"
        Me.RepositoryItemRadioGroup4.NullText = "1"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RP1, Me.RP2, Me.RibbonPageGroup4, Me.RibbonPageGroup7})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "عملیات"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.dtpFromDate)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.dtptoDate)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "بازه محاسبات"
        '
        'RP1
        '
        Me.RP1.ItemLinks.Add(Me.btncalc)
        Me.RP1.ItemLinks.Add(Me.BTNSum)
        Me.RP1.ItemLinks.Add(Me.BtnSave)
        Me.RP1.Name = "RP1"
        Me.RP1.Text = "محاسبه استهلاک"
        '
        'RP2
        '
        Me.RP2.AllowTextClipping = False
        Me.RP2.ItemLinks.Add(Me.btnret)
        Me.RP2.ItemLinks.Add(Me.BtnReturn)
        Me.RP2.Name = "RP2"
        Me.RP2.Text = "برگشت استهلاک"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BtnRefresh)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BtnExcel)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BtnCalclator)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "عملیات"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BtnExit)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "خروج"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'frmEquimentSum
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1362, 457)
        Me.Controls.Add(Me.EqList)
        Me.Controls.Add(Me.RGBuy)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEquimentSum"
        Me.Ribbon = Me.RGBuy
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "محاسبه استهلاک دارایی ثابت"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.errText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEquiment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RGBuy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As ToolTip
    Private WithEvents errText As ErrorProvider
    Friend WithEvents EqList As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgvEquiment As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents RGBuy As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BTNSum As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnExcel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnCalclator As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnDelUseDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnReturn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RP1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RP2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents btncalc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnret As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents dtpFromDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents dtptoDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarToggleSwitchItem1 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarCheckItem3 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem4 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BarEditItem5 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarEditItem6 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarEditItem7 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup3 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarEditItem8 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents OptMode As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup4 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
End Class
End Namespace
