Namespace Asset.Equipment
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEquipmentTamir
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEquipmentTamir))
        Me.errText = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtBH = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMC = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSyqk = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSybm = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtzcjz = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBgry = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtXxpz = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtperson1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtTamirTax = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtPerson = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtPersonDesc = New DevExpress.XtraEditors.TextEdit()
        Me.txtTamir = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdjrNew = New DevExpress.XtraEditors.LabelControl()
        Me.BtnTrans = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpTransDate = New DevExpress.XtraEditors.TextEdit()
        Me.EqList = New DevExpress.XtraGrid.GridControl()
        Me.EqGrid = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnDel = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnRet = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.errText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtTamirTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPersonDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTamir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTransDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'errText
        '
        Me.errText.ContainerControl = Me
        '
        'txtBH
        '
        Me.txtBH.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtBH.Appearance.Options.UseForeColor = True
        Me.txtBH.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtBH.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtBH.Location = New System.Drawing.Point(5, 24)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(309, 13)
        Me.txtBH.TabIndex = 17
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(320, 24)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "شماره پلاک :"
        '
        'txtMC
        '
        Me.txtMC.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtMC.Appearance.Options.UseForeColor = True
        Me.txtMC.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtMC.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtMC.Location = New System.Drawing.Point(5, 43)
        Me.txtMC.Name = "txtMC"
        Me.txtMC.Size = New System.Drawing.Size(309, 13)
        Me.txtMC.TabIndex = 19
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(320, 43)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 18
        Me.LabelControl2.Text = "نام دارایی :"
        '
        'txtSyqk
        '
        Me.txtSyqk.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtSyqk.Appearance.Options.UseForeColor = True
        Me.txtSyqk.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSyqk.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSyqk.Location = New System.Drawing.Point(5, 62)
        Me.txtSyqk.Name = "txtSyqk"
        Me.txtSyqk.Size = New System.Drawing.Size(309, 13)
        Me.txtSyqk.TabIndex = 21
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(320, 62)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "وضعیت مصرف :"
        '
        'txtSybm
        '
        Me.txtSybm.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtSybm.Appearance.Options.UseForeColor = True
        Me.txtSybm.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSybm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSybm.Location = New System.Drawing.Point(5, 79)
        Me.txtSybm.Name = "txtSybm"
        Me.txtSybm.Size = New System.Drawing.Size(309, 13)
        Me.txtSybm.TabIndex = 23
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(320, 79)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "مرکز هزینه :"
        '
        'txtzcjz
        '
        Me.txtzcjz.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtzcjz.Appearance.Options.UseForeColor = True
        Me.txtzcjz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtzcjz.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtzcjz.Location = New System.Drawing.Point(5, 98)
        Me.txtzcjz.Name = "txtzcjz"
        Me.txtzcjz.Size = New System.Drawing.Size(309, 13)
        Me.txtzcjz.TabIndex = 25
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(320, 98)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl9.TabIndex = 24
        Me.LabelControl9.Text = "بهای تمام شده :"
        '
        'txtBgry
        '
        Me.txtBgry.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtBgry.Appearance.Options.UseForeColor = True
        Me.txtBgry.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtBgry.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtBgry.Location = New System.Drawing.Point(5, 118)
        Me.txtBgry.Name = "txtBgry"
        Me.txtBgry.Size = New System.Drawing.Size(309, 13)
        Me.txtBgry.TabIndex = 27
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(320, 118)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl11.TabIndex = 26
        Me.LabelControl11.Text = "جمعدار :"
        '
        'txtXxpz
        '
        Me.txtXxpz.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtXxpz.Appearance.Options.UseForeColor = True
        Me.txtXxpz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtXxpz.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtXxpz.Location = New System.Drawing.Point(5, 137)
        Me.txtXxpz.Name = "txtXxpz"
        Me.txtXxpz.Size = New System.Drawing.Size(309, 13)
        Me.txtXxpz.TabIndex = 31
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(320, 137)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl15.TabIndex = 30
        Me.LabelControl15.Text = "جزئیات پیکربندی :"
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.txtperson1)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.txtBH)
        Me.GroupControl1.Controls.Add(Me.txtXxpz)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.txtMC)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.txtBgry)
        Me.GroupControl1.Controls.Add(Me.txtSyqk)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.txtzcjz)
        Me.GroupControl1.Controls.Add(Me.txtSybm)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Location = New System.Drawing.Point(426, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(414, 181)
        Me.GroupControl1.TabIndex = 32
        Me.GroupControl1.Text = "مشخصات دارایی"
        '
        'txtperson1
        '
        Me.txtperson1.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtperson1.Appearance.Options.UseForeColor = True
        Me.txtperson1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtperson1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtperson1.Location = New System.Drawing.Point(5, 156)
        Me.txtperson1.Name = "txtperson1"
        Me.txtperson1.Size = New System.Drawing.Size(309, 13)
        Me.txtperson1.TabIndex = 35
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(320, 156)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl12.TabIndex = 34
        Me.LabelControl12.Text = "تفصیل مرکز هزینه :"
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.txtTamirTax)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.TxtPerson)
        Me.GroupControl2.Controls.Add(Me.LabelControl31)
        Me.GroupControl2.Controls.Add(Me.TxtPersonDesc)
        Me.GroupControl2.Controls.Add(Me.txtTamir)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.txtdjrNew)
        Me.GroupControl2.Controls.Add(Me.BtnTrans)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.dtpTransDate)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(414, 181)
        Me.GroupControl2.TabIndex = 33
        Me.GroupControl2.Text = "اطلاعات انتقال دارایی"
        '
        'txtTamirTax
        '
        Me.txtTamirTax.EditValue = "0"
        Me.txtTamirTax.Location = New System.Drawing.Point(233, 52)
        Me.txtTamirTax.Name = "txtTamirTax"
        Me.txtTamirTax.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtTamirTax.Properties.Appearance.Options.UseBackColor = True
        Me.txtTamirTax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTamirTax.Properties.Mask.EditMask = "f0"
        Me.txtTamirTax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTamirTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTamirTax.Size = New System.Drawing.Size(105, 20)
        Me.txtTamirTax.TabIndex = 59
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(345, 55)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl1.TabIndex = 60
        Me.LabelControl1.Text = "مبلغ مالیات :"
        '
        'TxtPerson
        '
        Me.TxtPerson.Location = New System.Drawing.Point(234, 106)
        Me.TxtPerson.Name = "TxtPerson"
        Me.TxtPerson.Properties.Mask.EditMask = "f0"
        Me.TxtPerson.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtPerson.Size = New System.Drawing.Size(105, 20)
        Me.TxtPerson.TabIndex = 56
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(343, 109)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl31.TabIndex = 58
        Me.LabelControl31.Text = "خدمات دهنده :"
        '
        'TxtPersonDesc
        '
        Me.TxtPersonDesc.Enabled = False
        Me.TxtPersonDesc.Location = New System.Drawing.Point(8, 106)
        Me.TxtPersonDesc.Name = "TxtPersonDesc"
        Me.TxtPersonDesc.Size = New System.Drawing.Size(220, 20)
        Me.TxtPersonDesc.TabIndex = 57
        '
        'txtTamir
        '
        Me.txtTamir.EditValue = "0"
        Me.txtTamir.Location = New System.Drawing.Point(233, 26)
        Me.txtTamir.Name = "txtTamir"
        Me.txtTamir.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtTamir.Properties.Appearance.Options.UseBackColor = True
        Me.txtTamir.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTamir.Properties.Mask.EditMask = "f0"
        Me.txtTamir.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTamir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTamir.Size = New System.Drawing.Size(105, 20)
        Me.txtTamir.TabIndex = 54
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(345, 29)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl5.TabIndex = 55
        Me.LabelControl5.Text = "مبلغ افزایش :"
        '
        'txtdjrNew
        '
        Me.txtdjrNew.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtdjrNew.Appearance.Options.UseForeColor = True
        Me.txtdjrNew.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtdjrNew.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtdjrNew.Location = New System.Drawing.Point(0, 132)
        Me.txtdjrNew.Name = "txtdjrNew"
        Me.txtdjrNew.Size = New System.Drawing.Size(336, 14)
        Me.txtdjrNew.TabIndex = 35
        '
        'BtnTrans
        '
        Me.BtnTrans.ImageOptions.Image = CType(resources.GetObject("BtnTrans.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnTrans.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BtnTrans.Location = New System.Drawing.Point(6, 151)
        Me.BtnTrans.Name = "BtnTrans"
        Me.BtnTrans.Size = New System.Drawing.Size(113, 23)
        Me.BtnTrans.TabIndex = 34
        Me.BtnTrans.Text = "افزایش و ثبت سند"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(346, 132)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl10.TabIndex = 34
        Me.LabelControl10.Text = "کاربر جمعدار :"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(344, 81)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl18.TabIndex = 42
        Me.LabelControl18.Text = "تاریخ تعمیر :"
        '
        'dtpTransDate
        '
        Me.dtpTransDate.EditValue = "____/__/__"
        Me.dtpTransDate.Location = New System.Drawing.Point(257, 78)
        Me.dtpTransDate.Name = "dtpTransDate"
        Me.dtpTransDate.Properties.Mask.EditMask = "0000/00/00"
        Me.dtpTransDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.dtpTransDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpTransDate.Size = New System.Drawing.Size(81, 20)
        Me.dtpTransDate.TabIndex = 43
        '
        'EqList
        '
        Me.EqList.AllowDrop = True
        Me.EqList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EqList.EmbeddedNavigator.AllowDrop = True
        Me.EqList.Location = New System.Drawing.Point(0, 193)
        Me.EqList.MainView = Me.EqGrid
        Me.EqList.Name = "EqList"
        Me.EqList.Size = New System.Drawing.Size(845, 267)
        Me.EqList.TabIndex = 34
        Me.EqList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.EqGrid})
        '
        'EqGrid
        '
        Me.EqGrid.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn10, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn11, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn12})
        Me.EqGrid.GridControl = Me.EqList
        Me.EqGrid.GroupPanelText = "جهت گروه بندی لیست ستون مورد را به این بخش انتقال دهید"
        Me.EqGrid.GroupRowHeight = 1
        Me.EqGrid.Name = "EqGrid"
        Me.EqGrid.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqGrid.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.EqGrid.OptionsBehavior.Editable = False
        Me.EqGrid.OptionsBehavior.ReadOnly = True
        Me.EqGrid.OptionsFilter.ShowAllTableValuesInFilterPopup = True
        Me.EqGrid.OptionsFilter.UseNewCustomFilterDialog = True
        Me.EqGrid.OptionsFind.FindNullPrompt = "متن مورد نظر جهت جستجو را در این بخش وارد کنید ..."
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "شماره پلاک"
        Me.GridColumn1.FieldName = "bh"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 73
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "مبلغ"
        Me.GridColumn2.FieldName = "Price"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 70
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "مالیات"
        Me.GridColumn10.FieldName = "Tax"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 76
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "بهای تمام شده قبلی"
        Me.GridColumn3.FieldName = "zcjz"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 93
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "کد خدمات دهنده"
        Me.GridColumn4.FieldName = "detailcode"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 89
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "شرح خدمات دهنده"
        Me.GridColumn5.FieldName = "detailname"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        Me.GridColumn5.Width = 99
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "تاریخ عملیات"
        Me.GridColumn6.FieldName = "ActionDate"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 6
        Me.GridColumn6.Width = 69
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "تاریخ ثبت"
        Me.GridColumn11.FieldName = "savedate"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 7
        Me.GridColumn11.Width = 69
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "شماره سند"
        Me.GridColumn7.FieldName = "DocNo"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 8
        Me.GridColumn7.Width = 92
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "سال سند"
        Me.GridColumn8.FieldName = "DocYear"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 9
        Me.GridColumn8.Width = 97
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "شمارنده سند"
        Me.GridColumn9.FieldName = "idautodoc"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Width = 99
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "شماره"
        Me.GridColumn12.FieldName = "id"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'BtnDel
        '
        Me.BtnDel.ImageOptions.Image = CType(resources.GetObject("BtnDel.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BtnDel.Location = New System.Drawing.Point(6, 198)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(119, 23)
        Me.BtnDel.TabIndex = 54
        Me.BtnDel.Text = "حذف آخرین سند "
        '
        'BtnRet
        '
        Me.BtnRet.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnRet.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BtnRet.Location = New System.Drawing.Point(131, 198)
        Me.BtnRet.Name = "BtnRet"
        Me.BtnRet.Size = New System.Drawing.Size(119, 23)
        Me.BtnRet.TabIndex = 55
        Me.BtnRet.Text = "برگشت آخرین سند "
        '
        'frmEquipmentTamir
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 460)
        Me.Controls.Add(Me.BtnRet)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.EqList)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "frmEquipmentTamir"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "الحاق یا تعمیرات"
        CType(Me.errText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtTamirTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPersonDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTamir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTransDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents errText As System.Windows.Forms.ErrorProvider
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtBH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMC As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSyqk As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSybm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtzcjz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBgry As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXxpz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpTransDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnTrans As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtdjrNew As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtperson1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents EqList As DevExpress.XtraGrid.GridControl
    Friend WithEvents EqGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTamir As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtPersonDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTamirTax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnRet As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
