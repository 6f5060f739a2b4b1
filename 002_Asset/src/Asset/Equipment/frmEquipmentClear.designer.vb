Namespace Asset.Equipment
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEquipmentClear
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEquipmentClear))
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.errText = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtSale = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtMemo = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSccjDesc = New DevExpress.XtraEditors.TextEdit()
        Me.txtSccj = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdjrNew = New DevExpress.XtraEditors.LabelControl()
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.BTNExit = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpQlrq = New DevExpress.XtraEditors.TextEdit()
        Me.cmbQlfs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtdjr = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBH = New DevExpress.XtraEditors.LabelControl()
        Me.txtXxpz = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtXH = New DevExpress.XtraEditors.LabelControl()
        Me.txtMC = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBgry = New DevExpress.XtraEditors.LabelControl()
        Me.txtSyqk = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCfdd = New DevExpress.XtraEditors.LabelControl()
        Me.txtSybm = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.EqGrid = New DevExpress.XtraGrid.GridControl()
        Me.EqList = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.Colsel = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colqlfs = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colbh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colmc = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colxh = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colzclb = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colzjff = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colrzrq = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colljzj = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colzcyz = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colzcjz = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Coljczl = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colnx = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colcfdd = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Colvaldispose = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Coltempdocnoclear = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Coldocyearclear = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ColidAutoDocclear = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Coldetailcodedesc = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BtnRet = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnDel = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.SpliR = New System.Windows.Forms.SplitContainer()
        Me.BtnDelSale = New DevExpress.XtraEditors.SimpleButton()
        Me.TxtTempDocNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtDateRet = New DevExpress.XtraEditors.TextEdit()
        CType(Me.errText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtSale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSccjDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSccj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpQlrq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbQlfs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SpliR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpliR.Panel1.SuspendLayout()
        Me.SpliR.Panel2.SuspendLayout()
        Me.SpliR.SuspendLayout()
        CType(Me.TxtTempDocNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateRet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'errText
        '
        Me.errText.ContainerControl = Me
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.txtSale)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.TxtMemo)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.txtSccjDesc)
        Me.GroupControl2.Controls.Add(Me.txtSccj)
        Me.GroupControl2.Controls.Add(Me.LabelControl16)
        Me.GroupControl2.Controls.Add(Me.txtdjrNew)
        Me.GroupControl2.Controls.Add(Me.BtnClear)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.BTNExit)
        Me.GroupControl2.Controls.Add(Me.dtpQlrq)
        Me.GroupControl2.Controls.Add(Me.cmbQlfs)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl2.Location = New System.Drawing.Point(0, 194)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(389, 238)
        Me.GroupControl2.TabIndex = 35
        Me.GroupControl2.Text = "اطلاعات حذف دارایی"
        '
        'txtSale
        '
        Me.txtSale.EditValue = "0"
        Me.txtSale.Location = New System.Drawing.Point(219, 108)
        Me.txtSale.Name = "txtSale"
        Me.txtSale.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtSale.Properties.Appearance.Options.UseBackColor = True
        Me.txtSale.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtSale.Properties.Mask.EditMask = "f0"
        Me.txtSale.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSale.Size = New System.Drawing.Size(105, 20)
        Me.txtSale.TabIndex = 50
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(331, 111)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl5.TabIndex = 51
        Me.LabelControl5.Text = "فی فروش :"
        '
        'TxtMemo
        '
        Me.TxtMemo.Location = New System.Drawing.Point(6, 133)
        Me.TxtMemo.Name = "TxtMemo"
        Me.TxtMemo.Size = New System.Drawing.Size(318, 44)
        Me.TxtMemo.TabIndex = 49
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(332, 134)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl3.TabIndex = 47
        Me.LabelControl3.Text = "توضیحات :"
        '
        'txtSccjDesc
        '
        Me.txtSccjDesc.Enabled = False
        Me.txtSccjDesc.Location = New System.Drawing.Point(6, 55)
        Me.txtSccjDesc.Name = "txtSccjDesc"
        Me.txtSccjDesc.Size = New System.Drawing.Size(236, 20)
        Me.txtSccjDesc.TabIndex = 46
        '
        'txtSccj
        '
        Me.txtSccj.Location = New System.Drawing.Point(248, 55)
        Me.txtSccj.Name = "txtSccj"
        Me.txtSccj.Properties.Mask.EditMask = "f0"
        Me.txtSccj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSccj.Size = New System.Drawing.Size(76, 20)
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem1.Appearance.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "F2"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "جهت درج مشخصات با فشردن دکمه فوق ، خریدار مورد نظر را انتخاب نمایید"
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "راهنمای کاربری"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.txtSccj.SuperTip = SuperToolTip1
        Me.txtSccj.TabIndex = 45
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(332, 58)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl16.TabIndex = 44
        Me.LabelControl16.Text = "خریدار :"
        '
        'txtdjrNew
        '
        Me.txtdjrNew.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtdjrNew.Appearance.Options.UseForeColor = True
        Me.txtdjrNew.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtdjrNew.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtdjrNew.Location = New System.Drawing.Point(6, 84)
        Me.txtdjrNew.Name = "txtdjrNew"
        Me.txtdjrNew.Size = New System.Drawing.Size(166, 13)
        Me.txtdjrNew.TabIndex = 35
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.ImageOptions.Image = CType(resources.GetObject("BtnClear.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnClear.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BtnClear.Location = New System.Drawing.Point(267, 195)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(113, 23)
        Me.BtnClear.TabIndex = 34
        Me.BtnClear.Text = "ثبت و صدور سند"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(178, 84)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl10.TabIndex = 34
        Me.LabelControl10.Text = "کاربر  :"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(331, 84)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl18.TabIndex = 42
        Me.LabelControl18.Text = "تاریخ  :"
        '
        'BTNExit
        '
        Me.BTNExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNExit.ImageOptions.Image = CType(resources.GetObject("BTNExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BTNExit.Location = New System.Drawing.Point(206, 195)
        Me.BTNExit.Name = "BTNExit"
        Me.BTNExit.Size = New System.Drawing.Size(55, 23)
        Me.BTNExit.TabIndex = 35
        Me.BTNExit.Text = "خروج"
        '
        'dtpQlrq
        '
        Me.dtpQlrq.EditValue = "____/__/__"
        Me.dtpQlrq.Location = New System.Drawing.Point(248, 81)
        Me.dtpQlrq.Name = "dtpQlrq"
        Me.dtpQlrq.Properties.Mask.EditMask = "0000/00/00"
        Me.dtpQlrq.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.dtpQlrq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpQlrq.Size = New System.Drawing.Size(76, 20)
        Me.dtpQlrq.TabIndex = 43
        '
        'cmbQlfs
        '
        Me.cmbQlfs.Location = New System.Drawing.Point(6, 29)
        Me.cmbQlfs.Name = "cmbQlfs"
        Me.cmbQlfs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbQlfs.Properties.NullText = ""
        Me.cmbQlfs.Size = New System.Drawing.Size(318, 20)
        Me.cmbQlfs.TabIndex = 18
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(331, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl1.TabIndex = 17
        Me.LabelControl1.Text = "نوع حذف :"
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.txtdjr)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.txtBH)
        Me.GroupControl1.Controls.Add(Me.txtXxpz)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.txtXH)
        Me.GroupControl1.Controls.Add(Me.txtMC)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.txtBgry)
        Me.GroupControl1.Controls.Add(Me.txtSyqk)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.txtCfdd)
        Me.GroupControl1.Controls.Add(Me.txtSybm)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(389, 193)
        Me.GroupControl1.TabIndex = 34
        Me.GroupControl1.Text = "مشخصات دارایی"
        '
        'txtdjr
        '
        Me.txtdjr.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtdjr.Appearance.Options.UseForeColor = True
        Me.txtdjr.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtdjr.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtdjr.Location = New System.Drawing.Point(5, 175)
        Me.txtdjr.Name = "txtdjr"
        Me.txtdjr.Size = New System.Drawing.Size(289, 13)
        Me.txtdjr.TabIndex = 33
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(303, 175)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl8.TabIndex = 32
        Me.LabelControl8.Text = "کاربر جمعدار :"
        '
        'txtBH
        '
        Me.txtBH.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtBH.Appearance.Options.UseForeColor = True
        Me.txtBH.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtBH.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtBH.Location = New System.Drawing.Point(5, 24)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(289, 13)
        Me.txtBH.TabIndex = 17
        '
        'txtXxpz
        '
        Me.txtXxpz.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtXxpz.Appearance.Options.UseForeColor = True
        Me.txtXxpz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtXxpz.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtXxpz.Location = New System.Drawing.Point(5, 156)
        Me.txtXxpz.Name = "txtXxpz"
        Me.txtXxpz.Size = New System.Drawing.Size(289, 13)
        Me.txtXxpz.TabIndex = 31
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(303, 24)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "شماره پلاک :"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(303, 156)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl15.TabIndex = 30
        Me.LabelControl15.Text = "جزئیات پیکربندی :"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(303, 43)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 18
        Me.LabelControl2.Text = "نام دارایی :"
        '
        'txtXH
        '
        Me.txtXH.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtXH.Appearance.Options.UseForeColor = True
        Me.txtXH.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtXH.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtXH.Location = New System.Drawing.Point(5, 137)
        Me.txtXH.Name = "txtXH"
        Me.txtXH.Size = New System.Drawing.Size(289, 13)
        Me.txtXH.TabIndex = 29
        '
        'txtMC
        '
        Me.txtMC.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtMC.Appearance.Options.UseForeColor = True
        Me.txtMC.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtMC.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtMC.Location = New System.Drawing.Point(5, 43)
        Me.txtMC.Name = "txtMC"
        Me.txtMC.Size = New System.Drawing.Size(289, 13)
        Me.txtMC.TabIndex = 19
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(303, 137)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl13.TabIndex = 28
        Me.LabelControl13.Text = "مشخصات :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(303, 62)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "وضعیت مصرف :"
        '
        'txtBgry
        '
        Me.txtBgry.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtBgry.Appearance.Options.UseForeColor = True
        Me.txtBgry.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtBgry.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtBgry.Location = New System.Drawing.Point(5, 118)
        Me.txtBgry.Name = "txtBgry"
        Me.txtBgry.Size = New System.Drawing.Size(289, 13)
        Me.txtBgry.TabIndex = 27
        '
        'txtSyqk
        '
        Me.txtSyqk.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtSyqk.Appearance.Options.UseForeColor = True
        Me.txtSyqk.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtSyqk.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSyqk.Location = New System.Drawing.Point(5, 62)
        Me.txtSyqk.Name = "txtSyqk"
        Me.txtSyqk.Size = New System.Drawing.Size(289, 13)
        Me.txtSyqk.TabIndex = 21
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(303, 118)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl11.TabIndex = 26
        Me.LabelControl11.Text = "جمعدار :"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(303, 79)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "مرکز هزینه :"
        '
        'txtCfdd
        '
        Me.txtCfdd.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtCfdd.Appearance.Options.UseForeColor = True
        Me.txtCfdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtCfdd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtCfdd.Location = New System.Drawing.Point(5, 98)
        Me.txtCfdd.Name = "txtCfdd"
        Me.txtCfdd.Size = New System.Drawing.Size(289, 13)
        Me.txtCfdd.TabIndex = 25
        '
        'txtSybm
        '
        Me.txtSybm.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtSybm.Appearance.Options.UseForeColor = True
        Me.txtSybm.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtSybm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSybm.Location = New System.Drawing.Point(5, 79)
        Me.txtSybm.Name = "txtSybm"
        Me.txtSybm.Size = New System.Drawing.Size(289, 13)
        Me.txtSybm.TabIndex = 23
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(303, 98)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl9.TabIndex = 24
        Me.LabelControl9.Text = "مکان استقرار :"
        '
        'EqGrid
        '
        Me.EqGrid.AllowDrop = True
        Me.EqGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EqGrid.EmbeddedNavigator.AllowDrop = True
        Me.EqGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EqGrid.Location = New System.Drawing.Point(0, 0)
        Me.EqGrid.MainView = Me.EqList
        Me.EqGrid.Name = "EqGrid"
        Me.EqGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EqGrid.Size = New System.Drawing.Size(977, 382)
        Me.EqGrid.TabIndex = 46
        Me.EqGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.EqList})
        '
        'EqList
        '
        Me.EqList.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.EqList.Appearance.HeaderPanel.Options.UseFont = True
        Me.EqList.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.EqList.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.EqList.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.Colsel, Me.Colbh, Me.Colqlfs, Me.Colmc, Me.Colxh, Me.Colzclb, Me.Coldetailcodedesc, Me.Colcfdd, Me.Colrzrq, Me.Colzjff, Me.Colzcyz, Me.Colljzj, Me.Colzcjz, Me.Coljczl, Me.Colnx, Me.Colvaldispose, Me.Coldocyearclear, Me.Coltempdocnoclear, Me.ColidAutoDocclear})
        Me.EqList.GridControl = Me.EqGrid
        Me.EqList.GroupPanelText = "ستون مورد نظر را انتخاب کرده و به این بخش هدایت کنید"
        Me.EqList.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "dj", Me.Colzcyz, "")})
        Me.EqList.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.EqList.Name = "EqList"
        Me.EqList.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqList.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqList.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.EqList.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.EqList.OptionsFilter.ShowAllTableValuesInFilterPopup = True
        Me.EqList.OptionsFilter.UseNewCustomFilterDialog = True
        Me.EqList.OptionsFind.FindNullPrompt = "متن مورد نظر جهت جستجو را در این بخش وارد کنید ..."
        Me.EqList.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.EqList.OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqList.OptionsView.BestFitMode = DevExpress.XtraGrid.Views.Grid.GridBestFitMode.Full
        Me.EqList.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.EqList.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Me.EqList.OptionsView.ShowFooter = True
        Me.EqList.OptionsView.ShowGroupExpandCollapseButtons = False
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "لیست اموال و دارائی"
        Me.GridBand1.Columns.Add(Me.Colsel)
        Me.GridBand1.Columns.Add(Me.Colqlfs)
        Me.GridBand1.Columns.Add(Me.Colbh)
        Me.GridBand1.Columns.Add(Me.Colmc)
        Me.GridBand1.Columns.Add(Me.Colxh)
        Me.GridBand1.Columns.Add(Me.Colzclb)
        Me.GridBand1.Columns.Add(Me.Coldetailcodedesc)
        Me.GridBand1.Columns.Add(Me.Colzjff)
        Me.GridBand1.Columns.Add(Me.Colrzrq)
        Me.GridBand1.Columns.Add(Me.Colljzj)
        Me.GridBand1.Columns.Add(Me.Colzcyz)
        Me.GridBand1.Columns.Add(Me.Colzcjz)
        Me.GridBand1.Columns.Add(Me.Coljczl)
        Me.GridBand1.Columns.Add(Me.Colnx)
        Me.GridBand1.Columns.Add(Me.Colcfdd)
        Me.GridBand1.Columns.Add(Me.Colvaldispose)
        Me.GridBand1.Columns.Add(Me.Coltempdocnoclear)
        Me.GridBand1.Columns.Add(Me.Coldocyearclear)
        Me.GridBand1.Columns.Add(Me.ColidAutoDocclear)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 970
        '
        'Colsel
        '
        Me.Colsel.Caption = "انتخاب"
        Me.Colsel.FieldName = "sel"
        Me.Colsel.Name = "Colsel"
        Me.Colsel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.Colsel.Visible = True
        Me.Colsel.Width = 71
        '
        'Colqlfs
        '
        Me.Colqlfs.Caption = "نوع"
        Me.Colqlfs.FieldName = "qlfs"
        Me.Colqlfs.Name = "Colqlfs"
        Me.Colqlfs.OptionsColumn.AllowEdit = False
        Me.Colqlfs.Visible = True
        Me.Colqlfs.Width = 67
        '
        'Colbh
        '
        Me.Colbh.Caption = "شماره پلاک"
        Me.Colbh.FieldName = "bh"
        Me.Colbh.Name = "Colbh"
        Me.Colbh.OptionsColumn.AllowEdit = False
        Me.Colbh.Visible = True
        Me.Colbh.Width = 71
        '
        'Colmc
        '
        Me.Colmc.Caption = "نام دارایی"
        Me.Colmc.FieldName = "mc"
        Me.Colmc.Name = "Colmc"
        Me.Colmc.OptionsColumn.AllowEdit = False
        Me.Colmc.Visible = True
        Me.Colmc.Width = 71
        '
        'Colxh
        '
        Me.Colxh.Caption = "مدل"
        Me.Colxh.FieldName = "xh"
        Me.Colxh.Name = "Colxh"
        Me.Colxh.OptionsColumn.AllowEdit = False
        Me.Colxh.Width = 70
        '
        'Colzclb
        '
        Me.Colzclb.Caption = "طبقه دارایی"
        Me.Colzclb.FieldName = "zclb"
        Me.Colzclb.Name = "Colzclb"
        Me.Colzclb.OptionsColumn.AllowEdit = False
        Me.Colzclb.Width = 70
        '
        'Colzjff
        '
        Me.Colzjff.Caption = "روش استهلاک"
        Me.Colzjff.FieldName = "zjff"
        Me.Colzjff.Name = "Colzjff"
        Me.Colzjff.OptionsColumn.AllowEdit = False
        Me.Colzjff.Width = 70
        '
        'Colrzrq
        '
        Me.Colrzrq.Caption = "تاریخ بهره برداری"
        Me.Colrzrq.FieldName = "rzrq"
        Me.Colrzrq.Name = "Colrzrq"
        Me.Colrzrq.OptionsColumn.AllowEdit = False
        Me.Colrzrq.Visible = True
        Me.Colrzrq.Width = 93
        '
        'Colljzj
        '
        Me.Colljzj.Caption = "استهلاک انباشته"
        Me.Colljzj.FieldName = "ljzj"
        Me.Colljzj.Name = "Colljzj"
        Me.Colljzj.OptionsColumn.AllowEdit = False
        Me.Colljzj.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Colljzj.Visible = True
        Me.Colljzj.Width = 82
        '
        'Colzcyz
        '
        Me.Colzcyz.Caption = "خرید دارایی"
        Me.Colzcyz.DisplayFormat.FormatString = "n0"
        Me.Colzcyz.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.Colzcyz.FieldName = "zcyz"
        Me.Colzcyz.Name = "Colzcyz"
        Me.Colzcyz.OptionsColumn.AllowEdit = False
        Me.Colzcyz.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "dj", "{0:n0}")})
        Me.Colzcyz.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Colzcyz.Visible = True
        Me.Colzcyz.Width = 65
        '
        'Colzcjz
        '
        Me.Colzcjz.Caption = "قیمت تمام شده دارایی"
        Me.Colzcjz.DisplayFormat.FormatString = "n0"
        Me.Colzcjz.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.Colzcjz.FieldName = "zcjz"
        Me.Colzcjz.Name = "Colzcjz"
        Me.Colzcjz.OptionsColumn.AllowEdit = False
        Me.Colzcjz.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "zcjz", "{0:n0}")})
        Me.Colzcjz.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Colzcjz.Visible = True
        Me.Colzcjz.Width = 105
        '
        'Coljczl
        '
        Me.Coljczl.Caption = "نرخ استهلاک"
        Me.Coljczl.FieldName = "jczl"
        Me.Coljczl.Name = "Coljczl"
        Me.Coljczl.OptionsColumn.AllowEdit = False
        Me.Coljczl.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Coljczl.Visible = True
        Me.Coljczl.Width = 65
        '
        'Colnx
        '
        Me.Colnx.Caption = "عمر"
        Me.Colnx.FieldName = "nx"
        Me.Colnx.Name = "Colnx"
        Me.Colnx.OptionsColumn.AllowEdit = False
        Me.Colnx.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Colnx.Visible = True
        Me.Colnx.Width = 65
        '
        'Colcfdd
        '
        Me.Colcfdd.Caption = "مکان استقرار"
        Me.Colcfdd.DisplayFormat.FormatString = "n0"
        Me.Colcfdd.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.Colcfdd.FieldName = "cfdd"
        Me.Colcfdd.Name = "Colcfdd"
        Me.Colcfdd.OptionsColumn.AllowEdit = False
        Me.Colcfdd.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "newprice", "{0:n0}")})
        Me.Colcfdd.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Colcfdd.Visible = True
        Me.Colcfdd.Width = 92
        '
        'Colvaldispose
        '
        Me.Colvaldispose.Caption = "ارزش اسقاط"
        Me.Colvaldispose.DisplayFormat.FormatString = "n0"
        Me.Colvaldispose.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.Colvaldispose.FieldName = "valdispose"
        Me.Colvaldispose.Name = "Colvaldispose"
        Me.Colvaldispose.OptionsColumn.AllowEdit = False
        Me.Colvaldispose.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "valdispose", "{0:n0}")})
        '
        'Coltempdocnoclear
        '
        Me.Coltempdocnoclear.Caption = "شماره سند"
        Me.Coltempdocnoclear.FieldName = "tempdocnoclear"
        Me.Coltempdocnoclear.Name = "Coltempdocnoclear"
        Me.Coltempdocnoclear.OptionsColumn.AllowEdit = False
        Me.Coltempdocnoclear.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Coltempdocnoclear.Visible = True
        Me.Coltempdocnoclear.Width = 65
        '
        'Coldocyearclear
        '
        Me.Coldocyearclear.Caption = "سال سند "
        Me.Coldocyearclear.FieldName = "docyearclear"
        Me.Coldocyearclear.Name = "Coldocyearclear"
        Me.Coldocyearclear.OptionsColumn.AllowEdit = False
        Me.Coldocyearclear.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Coldocyearclear.Visible = True
        Me.Coldocyearclear.Width = 58
        '
        'ColidAutoDocclear
        '
        Me.ColidAutoDocclear.Caption = "شمارنده سند"
        Me.ColidAutoDocclear.FieldName = "idAutoDocclear"
        Me.ColidAutoDocclear.Name = "ColidAutoDocclear"
        Me.ColidAutoDocclear.OptionsColumn.AllowEdit = False
        Me.ColidAutoDocclear.Width = 60
        '
        'Coldetailcodedesc
        '
        Me.Coldetailcodedesc.Caption = "مرکز هزینه"
        Me.Coldetailcodedesc.FieldName = "detailcodedesc"
        Me.Coldetailcodedesc.Name = "Coldetailcodedesc"
        Me.Coldetailcodedesc.OptionsColumn.AllowEdit = False
        Me.Coldetailcodedesc.Visible = True
        Me.Coldetailcodedesc.Width = 76
        '
        'BtnRet
        '
        Me.BtnRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRet.ImageOptions.Image = CType(resources.GetObject("BtnRet.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnRet.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BtnRet.Location = New System.Drawing.Point(852, 11)
        Me.BtnRet.Name = "BtnRet"
        Me.BtnRet.Size = New System.Drawing.Size(113, 23)
        Me.BtnRet.TabIndex = 36
        Me.BtnRet.Text = "مشاهده سوابق"
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.ImageOptions.Image = CType(resources.GetObject("BtnDel.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(707, 11)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(119, 23)
        Me.BtnDel.TabIndex = 55
        Me.BtnDel.Text = "برگشت آخرین سند "
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SpliR)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitMain.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1370, 432)
        Me.SplitMain.SplitterDistance = 977
        Me.SplitMain.TabIndex = 56
        '
        'SpliR
        '
        Me.SpliR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpliR.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SpliR.IsSplitterFixed = True
        Me.SpliR.Location = New System.Drawing.Point(0, 0)
        Me.SpliR.Name = "SpliR"
        Me.SpliR.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SpliR.Panel1
        '
        Me.SpliR.Panel1.Controls.Add(Me.EqGrid)
        Me.SpliR.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SpliR.Panel2
        '
        Me.SpliR.Panel2.Controls.Add(Me.BtnDelSale)
        Me.SpliR.Panel2.Controls.Add(Me.TxtTempDocNo)
        Me.SpliR.Panel2.Controls.Add(Me.LabelControl14)
        Me.SpliR.Panel2.Controls.Add(Me.LabelControl12)
        Me.SpliR.Panel2.Controls.Add(Me.TxtDateRet)
        Me.SpliR.Panel2.Controls.Add(Me.BtnRet)
        Me.SpliR.Panel2.Controls.Add(Me.BtnDel)
        Me.SpliR.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SpliR.Size = New System.Drawing.Size(977, 432)
        Me.SpliR.SplitterDistance = 382
        Me.SpliR.TabIndex = 47
        '
        'BtnDelSale
        '
        Me.BtnDelSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelSale.ImageOptions.Image = My.Resources.Resources.delete_16x16
        Me.BtnDelSale.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BtnDelSale.Location = New System.Drawing.Point(349, 12)
        Me.BtnDelSale.Name = "BtnDelSale"
        Me.BtnDelSale.Size = New System.Drawing.Size(119, 23)
        Me.BtnDelSale.TabIndex = 60
        Me.BtnDelSale.Text = "حذف سند "
        '
        'TxtTempDocNo
        '
        Me.TxtTempDocNo.Enabled = False
        Me.TxtTempDocNo.Location = New System.Drawing.Point(17, 13)
        Me.TxtTempDocNo.Name = "TxtTempDocNo"
        Me.TxtTempDocNo.Properties.Mask.EditMask = "f0"
        Me.TxtTempDocNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtTempDocNo.Size = New System.Drawing.Size(76, 20)
        SuperToolTip2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem3.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem3.Appearance.Options.UseImage = True
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "F2"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "جهت درج مشخصات با فشردن دکمه فوق ، خریدار مورد نظر را انتخاب نمایید"
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "راهنمای کاربری"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.TxtTempDocNo.SuperTip = SuperToolTip2
        Me.TxtTempDocNo.TabIndex = 59
        Me.TxtTempDocNo.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(101, 16)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl14.TabIndex = 58
        Me.LabelControl14.Text = "شماره سند برگشتی :"
        Me.LabelControl14.Visible = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl12.Location = New System.Drawing.Point(603, 17)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl12.TabIndex = 56
        Me.LabelControl12.Text = "تاریخ برگشت  :"
        '
        'TxtDateRet
        '
        Me.TxtDateRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDateRet.EditValue = "____/__/__"
        Me.TxtDateRet.Location = New System.Drawing.Point(496, 13)
        Me.TxtDateRet.Name = "TxtDateRet"
        Me.TxtDateRet.Properties.Mask.EditMask = "0000/00/00"
        Me.TxtDateRet.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.TxtDateRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDateRet.Size = New System.Drawing.Size(101, 20)
        Me.TxtDateRet.TabIndex = 57
        '
        'frmEquipmentClear
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 432)
        Me.Controls.Add(Me.SplitMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "frmEquipmentClear"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اسقاط یا حذف یا فروش دارایی ثابت"
        CType(Me.errText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtSale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSccjDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSccj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpQlrq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbQlfs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SpliR.Panel1.ResumeLayout(False)
        Me.SpliR.Panel2.ResumeLayout(False)
        Me.SpliR.Panel2.PerformLayout()
        CType(Me.SpliR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpliR.ResumeLayout(False)
        CType(Me.TxtTempDocNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateRet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents errText As System.Windows.Forms.ErrorProvider
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtdjrNew As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTNExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpQlrq As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbQlfs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtdjr As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXxpz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMC As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBgry As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSyqk As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCfdd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSybm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSccjDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSccj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtMemo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnRet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EqGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents Colsel As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colbh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colmc As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colxh As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colzclb As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colzjff As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colrzrq As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colljzj As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colzcyz As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colzcjz As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Coljczl As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colnx As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colcfdd As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Colvaldispose As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Coltempdocnoclear As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Coldocyearclear As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents ColidAutoDocclear As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Coldetailcodedesc As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Private WithEvents SpliR As System.Windows.Forms.SplitContainer
    Friend WithEvents Colqlfs As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents EqList As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtDateRet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtTempDocNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnDelSale As DevExpress.XtraEditors.SimpleButton

End Class
End Namespace
