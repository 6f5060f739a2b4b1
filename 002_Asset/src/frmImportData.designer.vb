Partial Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportData))
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItem7 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem8 = New DevExpress.XtraBars.BarEditItem()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNSave = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarToggleSwitchItem1 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem3 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem4 = New DevExpress.XtraBars.BarCheckItem()
        Me.DtpFromDate = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DtpToDate = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem5 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItem6 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BTNInvOut = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNInvIn = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNExportExcel = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.CMbValidation = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BTNGoodInsert = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNValidation = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ErrText = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialogExcel = New System.Windows.Forms.SaveFileDialog()
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DockPanel3 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel3_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.TxtYearRdNoBuy = New DevExpress.XtraEditors.TextEdit()
        Me.TxtYearRdNoUse = New DevExpress.XtraEditors.TextEdit()
        Me.TxtRdNoUse = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.chkSelected = New DevExpress.XtraEditors.ToggleSwitch()
        Me.savebtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.CMBZJFF = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TxtJczl = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtNx = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtValdispose = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLjzj = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.Cmbdw = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtSL = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdj = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtJZ = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTNSyqk = New DevExpress.XtraEditors.SimpleButton()
        Me.BTNBgry = New DevExpress.XtraEditors.SimpleButton()
        Me.BTNCfdd = New DevExpress.XtraEditors.SimpleButton()
        Me.BTNSybm = New DevExpress.XtraEditors.SimpleButton()
        Me.BTNzjfs = New DevExpress.XtraEditors.SimpleButton()
        Me.BTNzclb = New DevExpress.XtraEditors.SimpleButton()
        Me.txtXH = New DevExpress.XtraEditors.TextEdit()
        Me.txtXxpz = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBgry = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCfdd = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSyqk = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSybm = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbZjfs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbZclb = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TXtPersonDesc = New DevExpress.XtraEditors.TextEdit()
        Me.TxtPerson = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBH = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LBLDocUseStr = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LBLDocBuyStr = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtYearDocNoUse = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGjbh = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CmbMC = New DevExpress.XtraEditors.LookUpEdit()
        Me.TxtTempDocNoUse = New DevExpress.XtraEditors.TextEdit()
        Me.txtSccj = New DevExpress.XtraEditors.TextEdit()
        Me.TxtYearDocNoBuy = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSccjDesc = New DevExpress.XtraEditors.TextEdit()
        Me.TxtRdNoBuy = New DevExpress.XtraEditors.TextEdit()
        Me.TxtTempDocNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpCcrq = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpRzrq = New DevExpress.XtraEditors.TextEdit()
        Me.txtLoginer = New System.Windows.Forms.TextBox()
        Me.dtpLogin = New System.Windows.Forms.MaskedTextBox()
        Me.EqList = New DevExpress.XtraGrid.GridControl()
        Me.EqGrid = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.hideContainerRight = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.label24 = New System.Windows.Forms.Label()
        Me.label23 = New System.Windows.Forms.Label()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.BtnBhCreate = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockPanel3.SuspendLayout()
        Me.DockPanel3_Container.SuspendLayout()
        CType(Me.TxtYearRdNoBuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtYearRdNoUse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRdNoUse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CMBZJFF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJczl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtValdispose.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLjzj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cmbdw.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXxpz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBgry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSyqk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSybm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbZjfs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbZclb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXtPersonDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtYearDocNoUse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGjbh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbMC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTempDocNoUse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSccj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtYearDocNoBuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSccjDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRdNoBuy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTempDocNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpCcrq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRzrq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "0000/00/00"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarEditItem7
        '
        Me.BarEditItem7.Caption = "از تاریخ : "
        Me.BarEditItem7.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BarEditItem7.Edit = Me.RepositoryItemTextEdit2
        Me.BarEditItem7.EditWidth = 100
        Me.BarEditItem7.Id = 7
        Me.BarEditItem7.Name = "BarEditItem7"
        '
        'BarEditItem8
        '
        Me.BarEditItem8.Caption = "از تاریخ : "
        Me.BarEditItem8.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BarEditItem8.Edit = Me.RepositoryItemTextEdit2
        Me.BarEditItem8.EditWidth = 100
        Me.BarEditItem8.Id = 7
        Me.BarEditItem8.Name = "BarEditItem8"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarEditItem1, Me.BarEditItem2, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BTNSave, Me.BarCheckItem1, Me.BarToggleSwitchItem1, Me.BarCheckItem2, Me.BarCheckItem3, Me.BarCheckItem4, Me.DtpFromDate, Me.DtpToDate, Me.BarButtonItem7, Me.BarEditItem5, Me.BarEditItem6, Me.BTNInvOut, Me.BTNExcel, Me.BTNInvIn, Me.BTNExportExcel, Me.BarButtonItem8, Me.CMbValidation, Me.BTNGoodInsert, Me.BarButtonItem6, Me.BTNValidation, Me.BarHeaderItem1, Me.BarButtonItem9, Me.btnSelectAll, Me.BtnBhCreate})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 33
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemDateEdit1, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemTextEdit6, Me.RepositoryItemComboBox1})
        Me.RibbonControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(1368, 143)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BarEditItem1.Edit = Me.RepositoryItemTextEdit1
        Me.BarEditItem1.EditValue = "____/__/__"
        Me.BarEditItem1.EditWidth = 150
        Me.BarEditItem1.Id = 1
        Me.BarEditItem1.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.RepositoryItemDateEdit1
        Me.BarEditItem2.EditWidth = 150
        Me.BarEditItem2.Id = 2
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "ورود اطلاعات رسید های انبار"
        Me.BarButtonItem1.Id = 3
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "ورود اطلاعات حواله های انبار"
        Me.BarButtonItem2.Id = 4
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "ورود اطلاعات از اکسل"
        Me.BarButtonItem3.Id = 5
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "اعتباردهی داد ها"
        Me.BarButtonItem4.Id = 6
        Me.BarButtonItem4.ImageOptions.Image = CType(resources.GetObject("BarButtonItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "اعتبار سنجی"
        Me.BarButtonItem5.Id = 7
        Me.BarButtonItem5.ImageOptions.Image = CType(resources.GetObject("BarButtonItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        Me.BarButtonItem5.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNSave
        '
        Me.BTNSave.Caption = "ذخیره اطلاعات دارایی ها"
        Me.BTNSave.Id = 8
        Me.BTNSave.ImageOptions.Image = CType(resources.GetObject("BTNSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNSave.Name = "BTNSave"
        Me.BTNSave.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.BindableChecked = True
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Checked = True
        Me.BarCheckItem1.Id = 9
        Me.BarCheckItem1.Name = "BarCheckItem1"
        Me.BarCheckItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarToggleSwitchItem1
        '
        Me.BarToggleSwitchItem1.Caption = "BarToggleSwitchItem1"
        Me.BarToggleSwitchItem1.Id = 10
        Me.BarToggleSwitchItem1.Name = "BarToggleSwitchItem1"
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.Caption = "ورود اطلاعات رسید های انبار"
        Me.BarCheckItem2.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem2.GroupIndex = 1
        Me.BarCheckItem2.Id = 11
        Me.BarCheckItem2.ImageOptions.Image = CType(resources.GetObject("BarCheckItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem2.Name = "BarCheckItem2"
        Me.BarCheckItem2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarCheckItem3
        '
        Me.BarCheckItem3.Caption = "ورود اطلاعات حواله های انبار"
        Me.BarCheckItem3.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem3.GroupIndex = 1
        Me.BarCheckItem3.Id = 12
        Me.BarCheckItem3.ImageOptions.Image = CType(resources.GetObject("BarCheckItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem3.Name = "BarCheckItem3"
        Me.BarCheckItem3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarCheckItem4
        '
        Me.BarCheckItem4.Caption = "ورود اطلاعات از اکسل"
        Me.BarCheckItem4.CheckStyle = DevExpress.XtraBars.BarCheckStyles.Radio
        Me.BarCheckItem4.GroupIndex = 1
        Me.BarCheckItem4.Id = 13
        Me.BarCheckItem4.ImageOptions.Image = CType(resources.GetObject("BarCheckItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem4.Name = "BarCheckItem4"
        Me.BarCheckItem4.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'DtpFromDate
        '
        Me.DtpFromDate.Caption = "از تاریخ : "
        Me.DtpFromDate.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DtpFromDate.Edit = Me.RepositoryItemTextEdit3
        Me.DtpFromDate.EditValue = "1395/01/01"
        Me.DtpFromDate.EditWidth = 100
        Me.DtpFromDate.Id = 14
        Me.DtpFromDate.Name = "DtpFromDate"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Mask.EditMask = "9999/99/99"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'DtpToDate
        '
        Me.DtpToDate.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.DtpToDate.Caption = "تا تاریخ : "
        Me.DtpToDate.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DtpToDate.Edit = Me.RepositoryItemTextEdit4
        Me.DtpToDate.EditValue = "1395/08/01"
        Me.DtpToDate.EditWidth = 100
        Me.DtpToDate.Id = 15
        Me.DtpToDate.Name = "DtpToDate"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Mask.EditMask = "9999/99/99"
        Me.RepositoryItemTextEdit4.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "خواندن اطلاعات از رسید ها"
        Me.BarButtonItem7.Id = 16
        Me.BarButtonItem7.ImageOptions.Image = CType(resources.GetObject("BarButtonItem7.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem7.Name = "BarButtonItem7"
        Me.BarButtonItem7.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarEditItem5
        '
        Me.BarEditItem5.Edit = Me.RepositoryItemTextEdit5
        Me.BarEditItem5.EditWidth = 100
        Me.BarEditItem5.Id = 17
        Me.BarEditItem5.Name = "BarEditItem5"
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.Mask.EditMask = "9999/99/99"
        Me.RepositoryItemTextEdit5.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'BarEditItem6
        '
        Me.BarEditItem6.Edit = Me.RepositoryItemTextEdit6
        Me.BarEditItem6.EditWidth = 100
        Me.BarEditItem6.Id = 18
        Me.BarEditItem6.Name = "BarEditItem6"
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.Mask.EditMask = "9999/99/99"
        Me.RepositoryItemTextEdit6.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'BTNInvOut
        '
        Me.BTNInvOut.Caption = "ورود اطلاعات حواله های انبار"
        Me.BTNInvOut.Id = 19
        Me.BTNInvOut.ImageOptions.Image = CType(resources.GetObject("BTNInvOut.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNInvOut.Name = "BTNInvOut"
        Me.BTNInvOut.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNExcel
        '
        Me.BTNExcel.Caption = "ورود اطلاعات از اکسل"
        Me.BTNExcel.Id = 20
        Me.BTNExcel.ImageOptions.Image = CType(resources.GetObject("BTNExcel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNExcel.Name = "BTNExcel"
        Me.BTNExcel.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNInvIn
        '
        Me.BTNInvIn.Caption = "ورود اطلاعات از رسیدهای انبار"
        Me.BTNInvIn.Id = 21
        Me.BTNInvIn.ImageOptions.Image = CType(resources.GetObject("BTNInvIn.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNInvIn.Name = "BTNInvIn"
        Me.BTNInvIn.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BTNExportExcel
        '
        Me.BTNExportExcel.Caption = "خروجی فایل اکسل"
        Me.BTNExportExcel.Id = 22
        Me.BTNExportExcel.ImageOptions.Image = CType(resources.GetObject("BTNExportExcel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNExportExcel.Name = "BTNExportExcel"
        Me.BTNExportExcel.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "BarButtonItem8"
        Me.BarButtonItem8.Id = 23
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'CMbValidation
        '
        Me.CMbValidation.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CMbValidation.Edit = Me.RepositoryItemComboBox1
        Me.CMbValidation.EditWidth = 200
        Me.CMbValidation.Id = 24
        Me.CMbValidation.Name = "CMbValidation"
        Me.CMbValidation.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BTNGoodInsert
        '
        Me.BTNGoodInsert.Caption = "افزودن کالاهای انتخاب شده به لیست کالاها"
        Me.BTNGoodInsert.Id = 25
        Me.BTNGoodInsert.ImageOptions.Image = CType(resources.GetObject("BTNGoodInsert.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNGoodInsert.Name = "BTNGoodInsert"
        Me.BTNGoodInsert.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 26
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BTNValidation
        '
        Me.BTNValidation.Caption = "اعتبار سنجی کالا به کالا"
        Me.BTNValidation.Id = 27
        Me.BTNValidation.ImageOptions.Image = CType(resources.GetObject("BTNValidation.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNValidation.Name = "BTNValidation"
        Me.BTNValidation.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "سطح اعتبار سنجی هنگام ذخیره مشخصات"
        Me.BarHeaderItem1.Id = 28
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "BarButtonItem9"
        Me.BarButtonItem9.Id = 29
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Caption = "انتخاب همه"
        Me.btnSelectAll.Id = 30
        Me.btnSelectAll.ImageOptions.Image = CType(resources.GetObject("btnSelectAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup4, Me.RibbonPageGroup5, Me.RibbonPageGroup1, Me.RibbonPageGroup2})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "عملیات"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.DtpFromDate)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.DtpToDate)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "محدوده تاریخ"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BTNInvOut)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "ورود اطلاعات از انبار"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.AllowTextClipping = False
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTNExcel)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BTNExportExcel)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "ورود اطلاعات از اکسل"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarHeaderItem1)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CMbValidation)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "اعتبار سنجی"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnSelectAll)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTNGoodInsert)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTNValidation)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BTNSave)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BtnBhCreate)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "ثبت دارایی ها"
        '
        'ErrText
        '
        Me.ErrText.ContainerControl = Me
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "xls"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        'SaveFileDialogExcel
        '
        Me.SaveFileDialogExcel.DefaultExt = "xls"
        Me.SaveFileDialogExcel.FileName = "AssetExportData"
        Me.SaveFileDialogExcel.Filter = "Excel|*.Xls"
        '
        'DxErrorProvider1
        '
        Me.DxErrorProvider1.ContainerControl = Me
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DockPanel3})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane"})
        '
        'DockPanel3
        '
        Me.DockPanel3.Controls.Add(Me.DockPanel3_Container)
        Me.DockPanel3.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.DockPanel3.ID = New System.Guid("47d539f3-c193-49ca-95cd-684a4b831a91")
        Me.DockPanel3.ImageOptions.Image = CType(resources.GetObject("DockPanel3.ImageOptions.Image"), System.Drawing.Image)
        Me.DockPanel3.Location = New System.Drawing.Point(883, 143)
        Me.DockPanel3.Name = "DockPanel3"
        Me.DockPanel3.Options.ResizeDirection = CType(0, DevExpress.XtraBars.Docking.Helpers.ResizeDirection)
        Me.DockPanel3.Options.ShowCloseButton = False
        Me.DockPanel3.OriginalSize = New System.Drawing.Size(485, 200)
        Me.DockPanel3.Size = New System.Drawing.Size(485, 632)
        Me.DockPanel3.Text = "اطلاعات اموال و دارایی"
        '
        'DockPanel3_Container
        '
        Me.DockPanel3_Container.Controls.Add(Me.TxtYearRdNoBuy)
        Me.DockPanel3_Container.Controls.Add(Me.TxtYearRdNoUse)
        Me.DockPanel3_Container.Controls.Add(Me.TxtRdNoUse)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl19)
        Me.DockPanel3_Container.Controls.Add(Me.chkSelected)
        Me.DockPanel3_Container.Controls.Add(Me.savebtn)
        Me.DockPanel3_Container.Controls.Add(Me.GroupControl3)
        Me.DockPanel3_Container.Controls.Add(Me.GroupControl2)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl41)
        Me.DockPanel3_Container.Controls.Add(Me.Label1)
        Me.DockPanel3_Container.Controls.Add(Me.BTNSyqk)
        Me.DockPanel3_Container.Controls.Add(Me.BTNBgry)
        Me.DockPanel3_Container.Controls.Add(Me.BTNCfdd)
        Me.DockPanel3_Container.Controls.Add(Me.BTNSybm)
        Me.DockPanel3_Container.Controls.Add(Me.BTNzjfs)
        Me.DockPanel3_Container.Controls.Add(Me.BTNzclb)
        Me.DockPanel3_Container.Controls.Add(Me.txtXH)
        Me.DockPanel3_Container.Controls.Add(Me.txtXxpz)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl15)
        Me.DockPanel3_Container.Controls.Add(Me.cmbBgry)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl8)
        Me.DockPanel3_Container.Controls.Add(Me.cmbCfdd)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl7)
        Me.DockPanel3_Container.Controls.Add(Me.cmbSyqk)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl6)
        Me.DockPanel3_Container.Controls.Add(Me.cmbSybm)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl5)
        Me.DockPanel3_Container.Controls.Add(Me.cmbZjfs)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl4)
        Me.DockPanel3_Container.Controls.Add(Me.cmbZclb)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl3)
        Me.DockPanel3_Container.Controls.Add(Me.TXtPersonDesc)
        Me.DockPanel3_Container.Controls.Add(Me.TxtPerson)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl30)
        Me.DockPanel3_Container.Controls.Add(Me.txtBH)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl2)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl29)
        Me.DockPanel3_Container.Controls.Add(Me.LBLDocUseStr)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl23)
        Me.DockPanel3_Container.Controls.Add(Me.LBLDocBuyStr)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl24)
        Me.DockPanel3_Container.Controls.Add(Me.TxtYearDocNoUse)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl28)
        Me.DockPanel3_Container.Controls.Add(Me.txtGjbh)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl1)
        Me.DockPanel3_Container.Controls.Add(Me.CmbMC)
        Me.DockPanel3_Container.Controls.Add(Me.TxtTempDocNoUse)
        Me.DockPanel3_Container.Controls.Add(Me.txtSccj)
        Me.DockPanel3_Container.Controls.Add(Me.TxtYearDocNoBuy)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl16)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl27)
        Me.DockPanel3_Container.Controls.Add(Me.txtSccjDesc)
        Me.DockPanel3_Container.Controls.Add(Me.TxtRdNoBuy)
        Me.DockPanel3_Container.Controls.Add(Me.TxtTempDocNo)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl26)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl25)
        Me.DockPanel3_Container.Controls.Add(Me.dtpCcrq)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl17)
        Me.DockPanel3_Container.Controls.Add(Me.LabelControl18)
        Me.DockPanel3_Container.Controls.Add(Me.dtpRzrq)
        Me.DockPanel3_Container.Controls.Add(Me.txtLoginer)
        Me.DockPanel3_Container.Controls.Add(Me.dtpLogin)
        Me.DockPanel3_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel3_Container.Name = "DockPanel3_Container"
        Me.DockPanel3_Container.Size = New System.Drawing.Size(477, 605)
        Me.DockPanel3_Container.TabIndex = 0
        '
        'TxtYearRdNoBuy
        '
        Me.TxtYearRdNoBuy.Location = New System.Drawing.Point(263, 149)
        Me.TxtYearRdNoBuy.Name = "TxtYearRdNoBuy"
        Me.TxtYearRdNoBuy.Properties.Mask.EditMask = "f0"
        Me.TxtYearRdNoBuy.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtYearRdNoBuy.Size = New System.Drawing.Size(105, 20)
        Me.TxtYearRdNoBuy.TabIndex = 110
        '
        'TxtYearRdNoUse
        '
        Me.TxtYearRdNoUse.Location = New System.Drawing.Point(265, 194)
        Me.TxtYearRdNoUse.Name = "TxtYearRdNoUse"
        Me.TxtYearRdNoUse.Properties.Mask.EditMask = "f0"
        Me.TxtYearRdNoUse.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtYearRdNoUse.Size = New System.Drawing.Size(105, 20)
        Me.TxtYearRdNoUse.TabIndex = 109
        '
        'TxtRdNoUse
        '
        Me.TxtRdNoUse.Location = New System.Drawing.Point(4, 167)
        Me.TxtRdNoUse.Name = "TxtRdNoUse"
        Me.TxtRdNoUse.Properties.Mask.EditMask = "f0"
        Me.TxtRdNoUse.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtRdNoUse.Size = New System.Drawing.Size(105, 20)
        Me.TxtRdNoUse.TabIndex = 108
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(115, 170)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl19.TabIndex = 107
        Me.LabelControl19.Text = "شماره حواله مصرف :"
        '
        'chkSelected
        '
        Me.chkSelected.EditValue = True
        Me.chkSelected.Location = New System.Drawing.Point(83, 529)
        Me.chkSelected.MenuManager = Me.RibbonControl1
        Me.chkSelected.Name = "chkSelected"
        Me.chkSelected.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkSelected.Properties.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.chkSelected.Properties.Appearance.Options.UseBackColor = True
        Me.chkSelected.Properties.Appearance.Options.UseForeColor = True
        Me.chkSelected.Properties.LookAndFeel.SkinName = "Office 2010 Black"
        Me.chkSelected.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.chkSelected.Properties.OffText = "انتخاب نشده"
        Me.chkSelected.Properties.OnText = "انتخاب شده"
        Me.chkSelected.Size = New System.Drawing.Size(130, 24)
        Me.chkSelected.TabIndex = 106
        '
        'savebtn
        '
        Me.savebtn.ImageOptions.Image = CType(resources.GetObject("savebtn.ImageOptions.Image"), System.Drawing.Image)
        Me.savebtn.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.savebtn.Location = New System.Drawing.Point(4, 525)
        Me.savebtn.Name = "savebtn"
        Me.savebtn.Size = New System.Drawing.Size(74, 28)
        Me.savebtn.TabIndex = 105
        Me.savebtn.Text = "اعمال"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.CMBZJFF)
        Me.GroupControl3.Controls.Add(Me.TxtJczl)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.TxtNx)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.LabelControl20)
        Me.GroupControl3.Location = New System.Drawing.Point(4, 395)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(470, 48)
        Me.GroupControl3.TabIndex = 41
        Me.GroupControl3.Text = "روش محاسبه استهلاک"
        '
        'CMBZJFF
        '
        Me.CMBZJFF.Location = New System.Drawing.Point(211, 23)
        Me.CMBZJFF.Name = "CMBZJFF"
        Me.CMBZJFF.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CMBZJFF.Properties.Items.AddRange(New Object() {"بدون استهلاک", "روش خط مستقيم (خط مستقيم)", "روش استهلاک نزولي"})
        Me.CMBZJFF.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CMBZJFF.Size = New System.Drawing.Size(219, 20)
        Me.CMBZJFF.TabIndex = 10
        '
        'TxtJczl
        '
        Me.TxtJczl.Location = New System.Drawing.Point(5, 23)
        Me.TxtJczl.Name = "TxtJczl"
        Me.TxtJczl.Properties.Mask.EditMask = "n0"
        Me.TxtJczl.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtJczl.Size = New System.Drawing.Size(35, 20)
        Me.TxtJczl.TabIndex = 9
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(42, 26)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl10.TabIndex = 8
        Me.LabelControl10.Text = "نرخ استهلاک :"
        '
        'TxtNx
        '
        Me.TxtNx.Location = New System.Drawing.Point(115, 23)
        Me.TxtNx.Name = "TxtNx"
        Me.TxtNx.Properties.Mask.EditMask = "n0"
        Me.TxtNx.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtNx.Size = New System.Drawing.Size(36, 20)
        Me.TxtNx.TabIndex = 7
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(154, 26)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl11.TabIndex = 6
        Me.LabelControl11.Text = "عمر مفید :"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(433, 26)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl20.TabIndex = 4
        Me.LabelControl20.Text = "روش :"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtValdispose)
        Me.GroupControl2.Controls.Add(Me.LabelControl33)
        Me.GroupControl2.Controls.Add(Me.txtLjzj)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.Cmbdw)
        Me.GroupControl2.Controls.Add(Me.txtSL)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.txtdj)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.txtJZ)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Location = New System.Drawing.Point(4, 451)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(470, 72)
        Me.GroupControl2.TabIndex = 67
        Me.GroupControl2.Text = "اطلاعات مالی"
        '
        'txtValdispose
        '
        Me.txtValdispose.Location = New System.Drawing.Point(314, 46)
        Me.txtValdispose.Name = "txtValdispose"
        Me.txtValdispose.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtValdispose.Properties.Mask.EditMask = "n0"
        Me.txtValdispose.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtValdispose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValdispose.Size = New System.Drawing.Size(83, 20)
        Me.txtValdispose.TabIndex = 40
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(404, 49)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl33.TabIndex = 39
        Me.LabelControl33.Text = "ارزش اسقاط :"
        '
        'txtLjzj
        '
        Me.txtLjzj.Location = New System.Drawing.Point(5, 22)
        Me.txtLjzj.Name = "txtLjzj"
        Me.txtLjzj.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtLjzj.Properties.Mask.EditMask = "n0"
        Me.txtLjzj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLjzj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLjzj.Size = New System.Drawing.Size(82, 20)
        Me.txtLjzj.TabIndex = 38
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(90, 26)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl21.TabIndex = 37
        Me.LabelControl21.Text = "استهلاک انباشته :"
        '
        'Cmbdw
        '
        Me.Cmbdw.Location = New System.Drawing.Point(314, 23)
        Me.Cmbdw.Name = "Cmbdw"
        Me.Cmbdw.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Cmbdw.Properties.NullText = ""
        Me.Cmbdw.Size = New System.Drawing.Size(79, 20)
        Me.Cmbdw.TabIndex = 33
        '
        'txtSL
        '
        Me.txtSL.Location = New System.Drawing.Point(400, 23)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Size = New System.Drawing.Size(28, 20)
        Me.txtSL.TabIndex = 32
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(432, 26)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl13.TabIndex = 31
        Me.LabelControl13.Text = "تعداد :"
        '
        'txtdj
        '
        Me.txtdj.Location = New System.Drawing.Point(179, 23)
        Me.txtdj.Name = "txtdj"
        Me.txtdj.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtdj.Properties.Mask.EditMask = "n0"
        Me.txtdj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtdj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtdj.Size = New System.Drawing.Size(79, 20)
        Me.txtdj.TabIndex = 6
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(261, 26)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "فی خرید :"
        '
        'txtJZ
        '
        Me.txtJZ.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtJZ.Appearance.Options.UseForeColor = True
        Me.txtJZ.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtJZ.Location = New System.Drawing.Point(41, 53)
        Me.txtJZ.Name = "txtJZ"
        Me.txtJZ.Size = New System.Drawing.Size(105, 13)
        Me.txtJZ.TabIndex = 30
        Me.txtJZ.Text = "1250000"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(153, 52)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl12.TabIndex = 29
        Me.LabelControl12.Text = "ارزش دفتری :"
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(370, 374)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl41.TabIndex = 101
        Me.LabelControl41.Text = "جزئیات پیکربندی :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(411, 532)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = ":ثبت کننده"
        '
        'BTNSyqk
        '
        Me.BTNSyqk.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.BTNSyqk.Location = New System.Drawing.Point(3, 325)
        Me.BTNSyqk.Name = "BTNSyqk"
        Me.BTNSyqk.Size = New System.Drawing.Size(20, 20)
        Me.BTNSyqk.TabIndex = 96
        Me.BTNSyqk.Text = "..."
        '
        'BTNBgry
        '
        Me.BTNBgry.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.BTNBgry.Location = New System.Drawing.Point(3, 303)
        Me.BTNBgry.Name = "BTNBgry"
        Me.BTNBgry.Size = New System.Drawing.Size(20, 20)
        Me.BTNBgry.TabIndex = 95
        Me.BTNBgry.Text = "..."
        '
        'BTNCfdd
        '
        Me.BTNCfdd.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.BTNCfdd.Location = New System.Drawing.Point(3, 281)
        Me.BTNCfdd.Name = "BTNCfdd"
        Me.BTNCfdd.Size = New System.Drawing.Size(20, 20)
        Me.BTNCfdd.TabIndex = 94
        Me.BTNCfdd.Text = "..."
        '
        'BTNSybm
        '
        Me.BTNSybm.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.BTNSybm.Location = New System.Drawing.Point(3, 260)
        Me.BTNSybm.Name = "BTNSybm"
        Me.BTNSybm.Size = New System.Drawing.Size(20, 20)
        Me.BTNSybm.TabIndex = 93
        Me.BTNSybm.Text = "..."
        '
        'BTNzjfs
        '
        Me.BTNzjfs.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.BTNzjfs.Location = New System.Drawing.Point(3, 238)
        Me.BTNzjfs.Name = "BTNzjfs"
        Me.BTNzjfs.Size = New System.Drawing.Size(20, 20)
        Me.BTNzjfs.TabIndex = 92
        Me.BTNzjfs.Text = "..."
        '
        'BTNzclb
        '
        Me.BTNzclb.ImageOptions.Location = CType(3, DevExpress.XtraEditors.ImageLocation)
        Me.BTNzclb.Location = New System.Drawing.Point(3, 216)
        Me.BTNzclb.Name = "BTNzclb"
        Me.BTNzclb.Size = New System.Drawing.Size(20, 20)
        Me.BTNzclb.TabIndex = 91
        Me.BTNzclb.Text = "..."
        '
        'txtXH
        '
        Me.txtXH.Location = New System.Drawing.Point(4, 347)
        Me.txtXH.Name = "txtXH"
        Me.txtXH.Size = New System.Drawing.Size(365, 20)
        Me.txtXH.TabIndex = 90
        '
        'txtXxpz
        '
        Me.txtXxpz.Location = New System.Drawing.Point(4, 369)
        Me.txtXxpz.Name = "txtXxpz"
        Me.txtXxpz.Size = New System.Drawing.Size(365, 20)
        Me.txtXxpz.TabIndex = 32
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(371, 350)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl15.TabIndex = 89
        Me.LabelControl15.Text = "مدل :"
        '
        'cmbBgry
        '
        Me.cmbBgry.Location = New System.Drawing.Point(22, 303)
        Me.cmbBgry.Name = "cmbBgry"
        Me.cmbBgry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBgry.Properties.NullText = ""
        Me.cmbBgry.Size = New System.Drawing.Size(347, 20)
        Me.cmbBgry.TabIndex = 88
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(371, 307)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl8.TabIndex = 87
        Me.LabelControl8.Text = "جمعدار :"
        '
        'cmbCfdd
        '
        Me.cmbCfdd.Location = New System.Drawing.Point(22, 281)
        Me.cmbCfdd.Name = "cmbCfdd"
        Me.cmbCfdd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfdd.Properties.NullText = ""
        Me.cmbCfdd.Size = New System.Drawing.Size(347, 20)
        Me.cmbCfdd.TabIndex = 86
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(371, 284)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl7.TabIndex = 85
        Me.LabelControl7.Text = "مکان استقرار :"
        '
        'cmbSyqk
        '
        Me.cmbSyqk.Location = New System.Drawing.Point(22, 325)
        Me.cmbSyqk.Name = "cmbSyqk"
        Me.cmbSyqk.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSyqk.Properties.NullText = ""
        Me.cmbSyqk.Size = New System.Drawing.Size(347, 20)
        Me.cmbSyqk.TabIndex = 84
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(371, 329)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl6.TabIndex = 83
        Me.LabelControl6.Text = "نوع مصرف :"
        '
        'cmbSybm
        '
        Me.cmbSybm.Location = New System.Drawing.Point(22, 260)
        Me.cmbSybm.Name = "cmbSybm"
        Me.cmbSybm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSybm.Properties.NullText = ""
        Me.cmbSybm.Size = New System.Drawing.Size(347, 20)
        Me.cmbSybm.TabIndex = 82
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(371, 263)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl5.TabIndex = 81
        Me.LabelControl5.Text = "مرکز هزینه :"
        '
        'cmbZjfs
        '
        Me.cmbZjfs.Location = New System.Drawing.Point(22, 238)
        Me.cmbZjfs.Name = "cmbZjfs"
        Me.cmbZjfs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZjfs.Properties.NullText = ""
        Me.cmbZjfs.Size = New System.Drawing.Size(347, 20)
        Me.cmbZjfs.TabIndex = 80
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(371, 241)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl4.TabIndex = 79
        Me.LabelControl4.Text = "نوع خرید :"
        '
        'cmbZclb
        '
        Me.cmbZclb.Location = New System.Drawing.Point(22, 216)
        Me.cmbZclb.Name = "cmbZclb"
        Me.cmbZclb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZclb.Properties.NullText = ""
        Me.cmbZclb.Size = New System.Drawing.Size(347, 20)
        Me.cmbZclb.TabIndex = 78
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(371, 219)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl3.TabIndex = 77
        Me.LabelControl3.Text = "طبقه دارایی :"
        '
        'TXtPersonDesc
        '
        Me.TXtPersonDesc.Enabled = False
        Me.TXtPersonDesc.Location = New System.Drawing.Point(3, 76)
        Me.TXtPersonDesc.Name = "TXtPersonDesc"
        Me.TXtPersonDesc.Size = New System.Drawing.Size(250, 20)
        Me.TXtPersonDesc.TabIndex = 76
        '
        'TxtPerson
        '
        Me.TxtPerson.Location = New System.Drawing.Point(257, 76)
        Me.TxtPerson.Name = "TxtPerson"
        Me.TxtPerson.Properties.Mask.EditMask = "f0"
        Me.TxtPerson.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtPerson.Size = New System.Drawing.Size(111, 20)
        Me.TxtPerson.TabIndex = 75
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(370, 79)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl30.TabIndex = 74
        Me.LabelControl30.Text = "تحویل گیرنده :"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(173, 3)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(196, 20)
        Me.txtBH.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(372, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "شماره پلاک :"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(372, 197)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl29.TabIndex = 65
        Me.LabelControl29.Text = "سال حواله مصرف :"
        '
        'LBLDocUseStr
        '
        Me.LBLDocUseStr.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.LBLDocUseStr.Appearance.Options.UseForeColor = True
        Me.LBLDocUseStr.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LBLDocUseStr.Location = New System.Drawing.Point(3, 197)
        Me.LBLDocUseStr.Name = "LBLDocUseStr"
        Me.LBLDocUseStr.Size = New System.Drawing.Size(366, 13)
        Me.LBLDocUseStr.TabIndex = 64
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(372, 152)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl23.TabIndex = 63
        Me.LabelControl23.Text = "سال رسید خرید :"
        '
        'LBLDocBuyStr
        '
        Me.LBLDocBuyStr.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.LBLDocBuyStr.Appearance.Options.UseForeColor = True
        Me.LBLDocBuyStr.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LBLDocBuyStr.Location = New System.Drawing.Point(-3, 152)
        Me.LBLDocBuyStr.Name = "LBLDocBuyStr"
        Me.LBLDocBuyStr.Size = New System.Drawing.Size(369, 13)
        Me.LBLDocBuyStr.TabIndex = 62
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(279, 174)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl24.TabIndex = 53
        Me.LabelControl24.Text = "سال :"
        '
        'TxtYearDocNoUse
        '
        Me.TxtYearDocNoUse.Location = New System.Drawing.Point(213, 171)
        Me.TxtYearDocNoUse.Name = "TxtYearDocNoUse"
        Me.TxtYearDocNoUse.Properties.Mask.EditMask = "f0"
        Me.TxtYearDocNoUse.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtYearDocNoUse.Size = New System.Drawing.Size(64, 20)
        Me.TxtYearDocNoUse.TabIndex = 54
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(372, 174)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl28.TabIndex = 56
        Me.LabelControl28.Text = "شماره سند مصرف :"
        '
        'txtGjbh
        '
        Me.txtGjbh.Location = New System.Drawing.Point(257, 29)
        Me.txtGjbh.Name = "txtGjbh"
        Me.txtGjbh.Properties.Mask.EditMask = "f0"
        Me.txtGjbh.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtGjbh.Size = New System.Drawing.Size(111, 20)
        Me.txtGjbh.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(370, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "عنوان کالا :"
        '
        'CmbMC
        '
        Me.CmbMC.Location = New System.Drawing.Point(3, 29)
        Me.CmbMC.Name = "CmbMC"
        Me.CmbMC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbMC.Properties.NullText = ""
        Me.CmbMC.Size = New System.Drawing.Size(250, 20)
        Me.CmbMC.TabIndex = 2
        '
        'TxtTempDocNoUse
        '
        Me.TxtTempDocNoUse.Location = New System.Drawing.Point(310, 171)
        Me.TxtTempDocNoUse.Name = "TxtTempDocNoUse"
        Me.TxtTempDocNoUse.Properties.Mask.EditMask = "f0"
        Me.TxtTempDocNoUse.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtTempDocNoUse.Size = New System.Drawing.Size(59, 20)
        Me.TxtTempDocNoUse.TabIndex = 52
        '
        'txtSccj
        '
        Me.txtSccj.Location = New System.Drawing.Point(257, 52)
        Me.txtSccj.Name = "txtSccj"
        Me.txtSccj.Properties.Mask.EditMask = "f0"
        Me.txtSccj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSccj.Size = New System.Drawing.Size(111, 20)
        Me.txtSccj.TabIndex = 36
        '
        'TxtYearDocNoBuy
        '
        Me.TxtYearDocNoBuy.Location = New System.Drawing.Point(204, 126)
        Me.TxtYearDocNoBuy.Name = "TxtYearDocNoBuy"
        Me.TxtYearDocNoBuy.Properties.Mask.EditMask = "f0"
        Me.TxtYearDocNoBuy.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtYearDocNoBuy.Size = New System.Drawing.Size(64, 20)
        Me.TxtYearDocNoBuy.TabIndex = 61
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(370, 55)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl16.TabIndex = 35
        Me.LabelControl16.Text = "کد شرکت :"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(277, 129)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl27.TabIndex = 60
        Me.LabelControl27.Text = "سال :"
        '
        'txtSccjDesc
        '
        Me.txtSccjDesc.Enabled = False
        Me.txtSccjDesc.Location = New System.Drawing.Point(3, 52)
        Me.txtSccjDesc.Name = "txtSccjDesc"
        Me.txtSccjDesc.Size = New System.Drawing.Size(250, 20)
        Me.txtSccjDesc.TabIndex = 37
        '
        'TxtRdNoBuy
        '
        Me.TxtRdNoBuy.Location = New System.Drawing.Point(3, 126)
        Me.TxtRdNoBuy.Name = "TxtRdNoBuy"
        Me.TxtRdNoBuy.Properties.Mask.EditMask = "f0"
        Me.TxtRdNoBuy.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtRdNoBuy.Size = New System.Drawing.Size(105, 20)
        Me.TxtRdNoBuy.TabIndex = 59
        '
        'TxtTempDocNo
        '
        Me.TxtTempDocNo.Location = New System.Drawing.Point(310, 126)
        Me.TxtTempDocNo.Name = "TxtTempDocNo"
        Me.TxtTempDocNo.Properties.Mask.EditMask = "f0"
        Me.TxtTempDocNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtTempDocNo.Size = New System.Drawing.Size(59, 20)
        Me.TxtTempDocNo.TabIndex = 57
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(114, 129)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl26.TabIndex = 58
        Me.LabelControl26.Text = "شماره رسید :"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(372, 129)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl25.TabIndex = 55
        Me.LabelControl25.Text = "شماره سند خرید :"
        '
        'dtpCcrq
        '
        Me.dtpCcrq.EditValue = "____/__/__"
        Me.dtpCcrq.Location = New System.Drawing.Point(258, 100)
        Me.dtpCcrq.Name = "dtpCcrq"
        Me.dtpCcrq.Properties.Mask.EditMask = "0000/00/00"
        Me.dtpCcrq.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.dtpCcrq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpCcrq.Size = New System.Drawing.Size(111, 20)
        Me.dtpCcrq.TabIndex = 39
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(372, 103)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl17.TabIndex = 38
        Me.LabelControl17.Text = "تاریخ خرید/تولید :"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(114, 103)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl18.TabIndex = 40
        Me.LabelControl18.Text = "تاریخ بهره برداری :"
        '
        'dtpRzrq
        '
        Me.dtpRzrq.EditValue = "____/__/__"
        Me.dtpRzrq.Location = New System.Drawing.Point(3, 100)
        Me.dtpRzrq.Name = "dtpRzrq"
        Me.dtpRzrq.Properties.Mask.EditMask = "0000/00/00"
        Me.dtpRzrq.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.dtpRzrq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpRzrq.Size = New System.Drawing.Size(105, 20)
        Me.dtpRzrq.TabIndex = 41
        '
        'txtLoginer
        '
        Me.txtLoginer.Enabled = False
        Me.txtLoginer.Location = New System.Drawing.Point(300, 529)
        Me.txtLoginer.Name = "txtLoginer"
        Me.txtLoginer.Size = New System.Drawing.Size(105, 21)
        Me.txtLoginer.TabIndex = 28
        '
        'dtpLogin
        '
        Me.dtpLogin.AllowPromptAsInput = False
        Me.dtpLogin.BackColor = System.Drawing.Color.White
        Me.dtpLogin.Enabled = False
        Me.dtpLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dtpLogin.ForeColor = System.Drawing.Color.Black
        Me.dtpLogin.Location = New System.Drawing.Point(222, 529)
        Me.dtpLogin.Mask = "####/##/##"
        Me.dtpLogin.Name = "dtpLogin"
        Me.dtpLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpLogin.Size = New System.Drawing.Size(74, 21)
        Me.dtpLogin.TabIndex = 26
        Me.dtpLogin.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'EqList
        '
        Me.EqList.AllowDrop = True
        Me.EqList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EqList.EmbeddedNavigator.AllowDrop = True
        Me.EqList.Location = New System.Drawing.Point(0, 143)
        Me.EqList.MainView = Me.EqGrid
        Me.EqList.MenuManager = Me.RibbonControl1
        Me.EqList.Name = "EqList"
        Me.EqList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EqList.Size = New System.Drawing.Size(883, 632)
        Me.EqList.TabIndex = 23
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
        Me.EqGrid.OptionsBehavior.FocusLeaveOnTab = True
        Me.EqGrid.OptionsBehavior.ImmediateUpdateRowPosition = False
        Me.EqGrid.OptionsBehavior.ReadOnly = True
        Me.EqGrid.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.EqGrid.OptionsFilter.ShowAllTableValuesInFilterPopup = True
        Me.EqGrid.OptionsFilter.UseNewCustomFilterDialog = True
        Me.EqGrid.OptionsFind.FindNullPrompt = "متن مورد نظر جهت جستجو را در این بخش وارد کنید ..."
        Me.EqGrid.OptionsImageLoad.AnimationType = DevExpress.Utils.ImageContentAnimationType.None
        Me.EqGrid.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.EqGrid.OptionsSelection.MultiSelect = True
        Me.EqGrid.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.EqGrid.OptionsView.ColumnAutoWidth = False
        Me.EqGrid.OptionsView.ShowAutoFilterRow = True
        Me.EqGrid.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Me.EqGrid.OptionsView.ShowGroupedColumns = True
        Me.EqGrid.OptionsView.ShowGroupExpandCollapseButtons = False
        '
        'DockPanel1
        '
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.DockPanel1.ID = New System.Guid("ec73e7df-a43c-4eee-8600-45e26ad88072")
        Me.DockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.OriginalSize = New System.Drawing.Size(500, 200)
        Me.DockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.DockPanel1.SavedIndex = 0
        Me.DockPanel1.Size = New System.Drawing.Size(500, 632)
        '
        'hideContainerRight
        '
        Me.hideContainerRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.hideContainerRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.hideContainerRight.Location = New System.Drawing.Point(1349, 143)
        Me.hideContainerRight.Name = "hideContainerRight"
        Me.hideContainerRight.Size = New System.Drawing.Size(19, 632)
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(492, 605)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(293, 154)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl22.TabIndex = 60
        Me.LabelControl22.Text = "سال :"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(293, 154)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl31.TabIndex = 60
        Me.LabelControl31.Text = "سال :"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(325, 375)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl14.TabIndex = 31
        Me.LabelControl14.Text = "جزئیات پیکربندی :"
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(120, 526)
        Me.label24.Name = "label24"
        Me.label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label24.Size = New System.Drawing.Size(55, 13)
        Me.label24.TabIndex = 27
        Me.label24.Text = ":ثبت کننده"
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(324, 526)
        Me.label23.Name = "label23"
        Me.label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label23.Size = New System.Drawing.Size(32, 13)
        Me.label23.TabIndex = 25
        Me.label23.Text = ":تاریخ"
        '
        'TextEdit7
        '
        Me.TextEdit7.Location = New System.Drawing.Point(3, 151)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Mask.EditMask = "f0"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Size = New System.Drawing.Size(105, 20)
        Me.TextEdit7.TabIndex = 59
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(114, 154)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl42.TabIndex = 58
        Me.LabelControl42.Text = "شماره رسید :"
        '
        'TextEdit8
        '
        Me.TextEdit8.Location = New System.Drawing.Point(3, 151)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Mask.EditMask = "f0"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Size = New System.Drawing.Size(105, 20)
        Me.TextEdit8.TabIndex = 59
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(114, 154)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl43.TabIndex = 58
        Me.LabelControl43.Text = "شماره رسید :"
        '
        'BtnBhCreate
        '
        Me.BtnBhCreate.Caption = "ساخت شماره پلاک جدید"
        Me.BtnBhCreate.Id = 32
        Me.BtnBhCreate.ImageOptions.Image = CType(resources.GetObject("BtnBhCreate.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnBhCreate.Name = "BtnBhCreate"
        Me.BtnBhCreate.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'frmImportData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1368, 775)
        Me.Controls.Add(Me.EqList)
        Me.Controls.Add(Me.DockPanel3)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Name = "frmImportData"
        Me.Ribbon = Me.RibbonControl1
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "ورود مشخصات اموال و دارایی"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockPanel3.ResumeLayout(False)
        Me.DockPanel3_Container.ResumeLayout(False)
        Me.DockPanel3_Container.PerformLayout()
        CType(Me.TxtYearRdNoBuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtYearRdNoUse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRdNoUse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CMBZJFF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJczl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtValdispose.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLjzj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cmbdw.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXxpz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBgry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSyqk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSybm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbZjfs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbZclb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXtPersonDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtYearDocNoUse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGjbh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbMC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTempDocNoUse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSccj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtYearDocNoBuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSccjDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRdNoBuy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTempDocNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCcrq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRzrq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
