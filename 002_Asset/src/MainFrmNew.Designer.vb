<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrmnew
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrmnew))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.BTNBaseInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNBaseSort = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNEqInsert = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNEqUpdate = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNEqRemove = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNEqCalc = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNEqImport = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNCalc = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNDate = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNYear = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.BtnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNbh = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNColumnSize = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNColumnView = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNFinanceYear = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNDateConvert = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNPassChange = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNCalculator = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNGame = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNDesktopChange = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNWordpad = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNAboutPrg = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNODBC = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNBkRes = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNVahedInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNComPort = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNNewSystem = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage5 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.EqList = New DevExpress.XtraGrid.GridControl()
        Me.EqGrid = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BackstageViewControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewTabItem1 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewControl2 = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl2 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewTabItem2 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewControl3 = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl3 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewTabItem3 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewControl4 = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl4 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewTabItem4 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackstageViewControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackstageViewControl1.SuspendLayout()
        CType(Me.BackstageViewControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackstageViewControl2.SuspendLayout()
        CType(Me.BackstageViewControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackstageViewControl3.SuspendLayout()
        CType(Me.BackstageViewControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackstageViewControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BTNBaseInfo, Me.BTNBaseSort, Me.BTNEqInsert, Me.BTNEqUpdate, Me.BTNEqRemove, Me.BTNEqCalc, Me.BarButtonItem8, Me.BTNEqImport, Me.BTNCalc, Me.BTNDate, Me.BTNAbout, Me.BTNYear, Me.BarButtonItem14, Me.BarHeaderItem1, Me.BarLinkContainerItem1, Me.BtnExit, Me.BTNbh, Me.BTNColumnSize, Me.BTNColumnView, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem5, Me.BTNFinanceYear, Me.BTNDateConvert, Me.BTNPassChange, Me.BTNCalculator, Me.BTNGame, Me.BTNDesktopChange, Me.BTNWordpad, Me.BTNAboutPrg, Me.BTNODBC, Me.BTNBkRes, Me.BTNVahedInfo, Me.BTNComPort, Me.BTNNewSystem, Me.BarButtonItem23, Me.BarButtonItem24})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 38
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2, Me.RibbonPage5})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(840, 162)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl1
        '
        'BTNBaseInfo
        '
        Me.BTNBaseInfo.Caption = "تعریف سرفصل ها"
        Me.BTNBaseInfo.Id = 1
        Me.BTNBaseInfo.ImageOptions.Image = CType(resources.GetObject("BTNBaseInfo.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNBaseInfo.Name = "BTNBaseInfo"
        Me.BTNBaseInfo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNBaseSort
        '
        Me.BTNBaseSort.Caption = "طبقه دارایی"
        Me.BTNBaseSort.Id = 2
        Me.BTNBaseSort.ImageOptions.Image = CType(resources.GetObject("BTNBaseSort.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNBaseSort.Name = "BTNBaseSort"
        Me.BTNBaseSort.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNEqInsert
        '
        Me.BTNEqInsert.Caption = "تعریف دارایی"
        Me.BTNEqInsert.Id = 3
        Me.BTNEqInsert.ImageOptions.Image = CType(resources.GetObject("BTNEqInsert.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNEqInsert.Name = "BTNEqInsert"
        Me.BTNEqInsert.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNEqUpdate
        '
        Me.BTNEqUpdate.Caption = "اصلاح و سند دارایی"
        Me.BTNEqUpdate.Id = 4
        Me.BTNEqUpdate.ImageOptions.Image = CType(resources.GetObject("BTNEqUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNEqUpdate.Name = "BTNEqUpdate"
        Me.BTNEqUpdate.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNEqRemove
        '
        Me.BTNEqRemove.Caption = "انتقال و حذف دارایی"
        Me.BTNEqRemove.Id = 5
        Me.BTNEqRemove.ImageOptions.Image = CType(resources.GetObject("BTNEqRemove.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNEqRemove.Name = "BTNEqRemove"
        Me.BTNEqRemove.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNEqCalc
        '
        Me.BTNEqCalc.Caption = "محاسبه استهلاک"
        Me.BTNEqCalc.Id = 6
        Me.BTNEqCalc.ImageOptions.Image = CType(resources.GetObject("BTNEqCalc.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNEqCalc.Name = "BTNEqCalc"
        Me.BTNEqCalc.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "دریافت از انبار"
        Me.BarButtonItem8.Id = 7
        Me.BarButtonItem8.ImageOptions.Image = CType(resources.GetObject("BarButtonItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        Me.BarButtonItem8.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNEqImport
        '
        Me.BTNEqImport.Caption = "دریافت از انبار و اکسل"
        Me.BTNEqImport.Id = 8
        Me.BTNEqImport.ImageOptions.Image = CType(resources.GetObject("BTNEqImport.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNEqImport.Name = "BTNEqImport"
        Me.BTNEqImport.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNCalc
        '
        Me.BTNCalc.Caption = "ماشین حساب"
        Me.BTNCalc.Id = 9
        Me.BTNCalc.ImageOptions.Image = CType(resources.GetObject("BTNCalc.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNCalc.Name = "BTNCalc"
        '
        'BTNDate
        '
        Me.BTNDate.Caption = "تبدیل تاریخ"
        Me.BTNDate.Id = 10
        Me.BTNDate.ImageOptions.Image = CType(resources.GetObject("BTNDate.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNDate.Name = "BTNDate"
        '
        'BTNAbout
        '
        Me.BTNAbout.Caption = "درباره سیستم"
        Me.BTNAbout.Id = 11
        Me.BTNAbout.ImageOptions.Image = CType(resources.GetObject("BTNAbout.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNAbout.Name = "BTNAbout"
        '
        'BTNYear
        '
        Me.BTNYear.Caption = "سال مالی"
        Me.BTNYear.Id = 12
        Me.BTNYear.ImageOptions.Image = CType(resources.GetObject("BTNYear.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNYear.Name = "BTNYear"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "درخت گزارشات"
        Me.BarButtonItem14.Id = 13
        Me.BarButtonItem14.ImageOptions.Image = CType(resources.GetObject("BarButtonItem14.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem14.Name = "BarButtonItem14"
        Me.BarButtonItem14.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "BarHeaderItem1"
        Me.BarHeaderItem1.Id = 14
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'BarLinkContainerItem1
        '
        Me.BarLinkContainerItem1.Caption = "BarLinkContainerItem1"
        Me.BarLinkContainerItem1.Id = 15
        Me.BarLinkContainerItem1.Name = "BarLinkContainerItem1"
        '
        'BtnExit
        '
        Me.BtnExit.Caption = "خروج"
        Me.BtnExit.Id = 16
        Me.BtnExit.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNbh
        '
        Me.BTNbh.Caption = "فرمت پیشفرض شماره پلاک"
        Me.BTNbh.Id = 17
        Me.BTNbh.ImageOptions.Image = CType(resources.GetObject("BTNbh.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNbh.Name = "BTNbh"
        Me.BTNbh.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNColumnSize
        '
        Me.BTNColumnSize.Caption = "ذخیره اندازه ستون"
        Me.BTNColumnSize.Id = 18
        Me.BTNColumnSize.ImageOptions.Image = CType(resources.GetObject("BTNColumnSize.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNColumnSize.Name = "BTNColumnSize"
        Me.BTNColumnSize.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNColumnView
        '
        Me.BTNColumnView.Caption = "انتخاب نمایش ستون"
        Me.BTNColumnView.Id = 19
        Me.BTNColumnView.ImageOptions.Image = CType(resources.GetObject("BTNColumnView.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNColumnView.Name = "BTNColumnView"
        Me.BTNColumnView.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "اقلام بیمه دارایی"
        Me.BarButtonItem2.Id = 20
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "تعریف بیمه دارایی"
        Me.BarButtonItem3.Id = 21
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "انواع بیمه"
        Me.BarButtonItem5.Id = 22
        Me.BarButtonItem5.ImageOptions.Image = CType(resources.GetObject("BarButtonItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        Me.BarButtonItem5.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNFinanceYear
        '
        Me.BTNFinanceYear.Caption = "تغییرسال مالی"
        Me.BTNFinanceYear.Id = 23
        Me.BTNFinanceYear.ImageOptions.Image = CType(resources.GetObject("BTNFinanceYear.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNFinanceYear.Name = "BTNFinanceYear"
        Me.BTNFinanceYear.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNDateConvert
        '
        Me.BTNDateConvert.Caption = "تغییر تاریخ جاری"
        Me.BTNDateConvert.Id = 24
        Me.BTNDateConvert.ImageOptions.Image = CType(resources.GetObject("BTNDateConvert.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNDateConvert.Name = "BTNDateConvert"
        Me.BTNDateConvert.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNPassChange
        '
        Me.BTNPassChange.Caption = "تغییر رمز عبور"
        Me.BTNPassChange.Id = 25
        Me.BTNPassChange.ImageOptions.Image = CType(resources.GetObject("BTNPassChange.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNPassChange.Name = "BTNPassChange"
        Me.BTNPassChange.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNCalculator
        '
        Me.BTNCalculator.Caption = "ماشین حساب"
        Me.BTNCalculator.Id = 26
        Me.BTNCalculator.ImageOptions.Image = CType(resources.GetObject("BTNCalculator.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNCalculator.Name = "BTNCalculator"
        Me.BTNCalculator.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNGame
        '
        Me.BTNGame.Caption = "بازی"
        Me.BTNGame.Id = 27
        Me.BTNGame.ImageOptions.Image = CType(resources.GetObject("BTNGame.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNGame.Name = "BTNGame"
        Me.BTNGame.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNDesktopChange
        '
        Me.BTNDesktopChange.Caption = "تغییر پس زمینه"
        Me.BTNDesktopChange.Id = 28
        Me.BTNDesktopChange.ImageOptions.Image = CType(resources.GetObject("BTNDesktopChange.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNDesktopChange.Name = "BTNDesktopChange"
        Me.BTNDesktopChange.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNWordpad
        '
        Me.BTNWordpad.Caption = "ادیتور"
        Me.BTNWordpad.Id = 29
        Me.BTNWordpad.ImageOptions.Image = CType(resources.GetObject("BTNWordpad.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNWordpad.Name = "BTNWordpad"
        Me.BTNWordpad.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNAboutPrg
        '
        Me.BTNAboutPrg.Caption = "درباره سیستم"
        Me.BTNAboutPrg.Id = 30
        Me.BTNAboutPrg.ImageOptions.Image = CType(resources.GetObject("BTNAboutPrg.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNAboutPrg.Name = "BTNAboutPrg"
        Me.BTNAboutPrg.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNODBC
        '
        Me.BTNODBC.Caption = "ساخت ODBC"
        Me.BTNODBC.Id = 31
        Me.BTNODBC.ImageOptions.Image = CType(resources.GetObject("BTNODBC.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNODBC.Name = "BTNODBC"
        Me.BTNODBC.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNBkRes
        '
        Me.BTNBkRes.Caption = "پشتیبان و بازگزدان"
        Me.BTNBkRes.Id = 32
        Me.BTNBkRes.ImageOptions.Image = CType(resources.GetObject("BTNBkRes.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNBkRes.Name = "BTNBkRes"
        Me.BTNBkRes.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNVahedInfo
        '
        Me.BTNVahedInfo.Caption = "درباره سازمان"
        Me.BTNVahedInfo.Id = 33
        Me.BTNVahedInfo.ImageOptions.Image = CType(resources.GetObject("BTNVahedInfo.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNVahedInfo.Name = "BTNVahedInfo"
        Me.BTNVahedInfo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNComPort
        '
        Me.BTNComPort.Caption = "پورت سریال دستگاه"
        Me.BTNComPort.Id = 34
        Me.BTNComPort.ImageOptions.Image = CType(resources.GetObject("BTNComPort.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNComPort.Name = "BTNComPort"
        Me.BTNComPort.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNNewSystem
        '
        Me.BTNNewSystem.Caption = "ریست کلیه محاسبات"
        Me.BTNNewSystem.Id = 35
        Me.BTNNewSystem.ImageOptions.Image = CType(resources.GetObject("BTNNewSystem.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNNewSystem.Name = "BTNNewSystem"
        Me.BTNNewSystem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Id = 36
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "BarButtonItem24"
        Me.BarButtonItem24.Id = 37
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup4, Me.RibbonPageGroup5, Me.RibbonPageGroup6, Me.RibbonPageGroup7})
        Me.RibbonPage1.ImageOptions.Image = CType(resources.GetObject("RibbonPage1.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "اموال و دارایی ثابت"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTNBaseInfo)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTNBaseSort)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BTNEqInsert)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "تعاریف پایه"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTNEqUpdate)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTNEqRemove)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "عملیات اسناد"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.AllowTextClipping = False
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BTNEqCalc)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "استهلاک"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.AllowTextClipping = False
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTNEqImport)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "دریافت اطلاعات"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTNDate)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTNYear)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTNAbout)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "تسهیلات"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem14)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Text = "گزارشات"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BtnExit)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "خروج"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8, Me.RibbonPageGroup9})
        Me.RibbonPage2.ImageOptions.Image = CType(resources.GetObject("RibbonPage2.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "اطلاعات پایه و بیمه"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTNbh)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTNColumnSize)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BTNColumnView)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "اطلاعات پایه"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem2)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem3)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem5)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.Text = "مدیریت بیمه"
        Me.RibbonPageGroup9.Visible = False
        '
        'RibbonPage5
        '
        Me.RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup10})
        Me.RibbonPage5.ImageOptions.Image = CType(resources.GetObject("RibbonPage5.ImageOptions.Image"), System.Drawing.Image)
        Me.RibbonPage5.Name = "RibbonPage5"
        Me.RibbonPage5.Text = "تسهیلات"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNFinanceYear)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNDateConvert)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNPassChange)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNCalculator)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNGame)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNDesktopChange)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNWordpad)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNAboutPrg)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNODBC)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNBkRes)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNVahedInfo)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNComPort)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BTNNewSystem)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.Text = "تسهیلات"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "تعریف سرفصل ها"
        Me.BarButtonItem4.Id = 1
        Me.BarButtonItem4.ImageOptions.Image = CType(resources.GetObject("BarButtonItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.EqList)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 162)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupControl1.Size = New System.Drawing.Size(840, 492)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "امول و دارایی ها"
        '
        'EqList
        '
        Me.EqList.AllowDrop = True
        Me.EqList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EqList.EmbeddedNavigator.AllowDrop = True
        Me.EqList.Location = New System.Drawing.Point(2, 20)
        Me.EqList.MainView = Me.EqGrid
        Me.EqList.MenuManager = Me.RibbonControl1
        Me.EqList.Name = "EqList"
        Me.EqList.Size = New System.Drawing.Size(836, 470)
        Me.EqList.TabIndex = 0
        Me.EqList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.EqGrid})
        '
        'EqGrid
        '
        Me.EqGrid.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EqGrid.GridControl = Me.EqList
        Me.EqGrid.GroupPanelText = "ستون مورد نظر را انتخاب کرده و به این بخش هدایت کنید"
        Me.EqGrid.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.EqGrid.Name = "EqGrid"
        Me.EqGrid.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqGrid.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqGrid.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.EqGrid.OptionsBehavior.Editable = False
        Me.EqGrid.OptionsBehavior.ReadOnly = True
        Me.EqGrid.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.EqGrid.OptionsFilter.ShowAllTableValuesInFilterPopup = True
        Me.EqGrid.OptionsFilter.UseNewCustomFilterDialog = True
        Me.EqGrid.OptionsFind.AlwaysVisible = True
        Me.EqGrid.OptionsFind.FindNullPrompt = "متن مورد نظر جهت جستجو را در این بخش وارد کنید ..."
        Me.EqGrid.OptionsImageLoad.AnimationType = DevExpress.Utils.ImageContentAnimationType.None
        Me.EqGrid.OptionsImageLoad.AsyncLoad = True
        Me.EqGrid.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.EqGrid.OptionsView.ColumnAutoWidth = False
        Me.EqGrid.OptionsView.ShowAutoFilterRow = True
        Me.EqGrid.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Me.EqGrid.OptionsView.ShowGroupedColumns = True
        '
        'BackstageViewControl1
        '
        Me.BackstageViewControl1.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.BackstageViewControl1.Controls.Add(Me.BackstageViewClientControl1)
        Me.BackstageViewControl1.Items.Add(Me.BackstageViewTabItem1)
        Me.BackstageViewControl1.Location = New System.Drawing.Point(81, 243)
        Me.BackstageViewControl1.Name = "BackstageViewControl1"
        Me.BackstageViewControl1.Size = New System.Drawing.Size(480, 150)
        Me.BackstageViewControl1.TabIndex = 3
        '
        'BackstageViewClientControl1
        '
        Me.BackstageViewClientControl1.Location = New System.Drawing.Point(188, 0)
        Me.BackstageViewClientControl1.Name = "BackstageViewClientControl1"
        Me.BackstageViewClientControl1.Size = New System.Drawing.Size(292, 150)
        Me.BackstageViewClientControl1.TabIndex = 1
        '
        'BackstageViewTabItem1
        '
        Me.BackstageViewTabItem1.Caption = "BackstageViewTabItem1"
        Me.BackstageViewTabItem1.ContentControl = Me.BackstageViewClientControl1
        Me.BackstageViewTabItem1.Name = "BackstageViewTabItem1"
        '
        'BackstageViewControl2
        '
        Me.BackstageViewControl2.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.BackstageViewControl2.Controls.Add(Me.BackstageViewClientControl2)
        Me.BackstageViewControl2.Items.Add(Me.BackstageViewTabItem2)
        Me.BackstageViewControl2.Location = New System.Drawing.Point(81, 243)
        Me.BackstageViewControl2.Name = "BackstageViewControl2"
        Me.BackstageViewControl2.Size = New System.Drawing.Size(480, 150)
        Me.BackstageViewControl2.TabIndex = 4
        '
        'BackstageViewClientControl2
        '
        Me.BackstageViewClientControl2.Location = New System.Drawing.Point(188, 0)
        Me.BackstageViewClientControl2.Name = "BackstageViewClientControl2"
        Me.BackstageViewClientControl2.Size = New System.Drawing.Size(292, 150)
        Me.BackstageViewClientControl2.TabIndex = 1
        '
        'BackstageViewTabItem2
        '
        Me.BackstageViewTabItem2.Caption = "BackstageViewTabItem2"
        Me.BackstageViewTabItem2.ContentControl = Me.BackstageViewClientControl2
        Me.BackstageViewTabItem2.Name = "BackstageViewTabItem2"
        '
        'BackstageViewControl3
        '
        Me.BackstageViewControl3.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.BackstageViewControl3.Controls.Add(Me.BackstageViewClientControl3)
        Me.BackstageViewControl3.Items.Add(Me.BackstageViewTabItem3)
        Me.BackstageViewControl3.Location = New System.Drawing.Point(81, 243)
        Me.BackstageViewControl3.Name = "BackstageViewControl3"
        Me.BackstageViewControl3.Size = New System.Drawing.Size(480, 150)
        Me.BackstageViewControl3.TabIndex = 5
        '
        'BackstageViewClientControl3
        '
        Me.BackstageViewClientControl3.Location = New System.Drawing.Point(188, 0)
        Me.BackstageViewClientControl3.Name = "BackstageViewClientControl3"
        Me.BackstageViewClientControl3.Size = New System.Drawing.Size(292, 150)
        Me.BackstageViewClientControl3.TabIndex = 1
        '
        'BackstageViewTabItem3
        '
        Me.BackstageViewTabItem3.Caption = "BackstageViewTabItem3"
        Me.BackstageViewTabItem3.ContentControl = Me.BackstageViewClientControl3
        Me.BackstageViewTabItem3.Name = "BackstageViewTabItem3"
        '
        'BackstageViewControl4
        '
        Me.BackstageViewControl4.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.BackstageViewControl4.Controls.Add(Me.BackstageViewClientControl4)
        Me.BackstageViewControl4.Items.Add(Me.BackstageViewTabItem4)
        Me.BackstageViewControl4.Location = New System.Drawing.Point(81, 243)
        Me.BackstageViewControl4.Name = "BackstageViewControl4"
        Me.BackstageViewControl4.Size = New System.Drawing.Size(480, 150)
        Me.BackstageViewControl4.TabIndex = 6
        '
        'BackstageViewClientControl4
        '
        Me.BackstageViewClientControl4.Location = New System.Drawing.Point(188, 0)
        Me.BackstageViewClientControl4.Name = "BackstageViewClientControl4"
        Me.BackstageViewClientControl4.Size = New System.Drawing.Size(292, 150)
        Me.BackstageViewClientControl4.TabIndex = 1
        '
        'BackstageViewTabItem4
        '
        Me.BackstageViewTabItem4.Caption = "BackstageViewTabItem4"
        Me.BackstageViewTabItem4.ContentControl = Me.BackstageViewClientControl4
        Me.BackstageViewTabItem4.Name = "BackstageViewTabItem4"
        '
        'MainFrmnew
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 654)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.BackstageViewControl1)
        Me.Controls.Add(Me.BackstageViewControl2)
        Me.Controls.Add(Me.BackstageViewControl3)
        Me.Controls.Add(Me.BackstageViewControl4)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Name = "MainFrmnew"
        Me.Ribbon = Me.RibbonControl1
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackstageViewControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackstageViewControl1.ResumeLayout(False)
        CType(Me.BackstageViewControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackstageViewControl2.ResumeLayout(False)
        CType(Me.BackstageViewControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackstageViewControl3.ResumeLayout(False)
        CType(Me.BackstageViewControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackstageViewControl4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTNBaseInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNBaseSort As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNEqInsert As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTNEqUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNEqRemove As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNEqCalc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNEqImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTNCalc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNDate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTNYear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BarLinkContainerItem1 As DevExpress.XtraBars.BarLinkContainerItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BtnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents EqList As DevExpress.XtraGrid.GridControl
    Friend WithEvents EqGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BTNbh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents BackstageViewControl1 As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl1 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewTabItem1 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewControl2 As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl2 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewTabItem2 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewControl3 As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl3 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewTabItem3 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewControl4 As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl4 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewTabItem4 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BTNColumnSize As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage5 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents BTNColumnView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTNFinanceYear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNDateConvert As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNPassChange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNCalculator As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNGame As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNDesktopChange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BTNWordpad As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNAboutPrg As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNODBC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNBkRes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNVahedInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNComPort As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BTNNewSystem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem23 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
End Class
