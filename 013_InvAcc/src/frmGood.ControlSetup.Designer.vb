Partial Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGood))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.CmdNewGoodCode = New System.Windows.Forms.Button()
        Me.CmdLoadExcel = New System.Windows.Forms.Button()
        Me.CmdExportExcel = New System.Windows.Forms.Button()
        Me.CmdRemPic = New System.Windows.Forms.Button()
        Me.CmdAddPic = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabGood = New System.Windows.Forms.TabPage()
        Me.Frame2 = New DevExpress.XtraEditors.GroupControl()
        Me.chkMaliat = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dcmGoodSource = New System.Windows.Forms.ComboBox()
        Me._dcmCountunit_2 = New System.Windows.Forms.ComboBox()
        Me._dcmCountunit_1 = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New DevExpress.XtraEditors.GroupControl()
        Me._dcmLatinCountUnit_2 = New System.Windows.Forms.ComboBox()
        Me._dcmLatinCountUnit_1 = New System.Windows.Forms.ComboBox()
        Me.LatinName = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtLeadTime = New System.Windows.Forms.TextBox()
        Me.txtStdRate = New System.Windows.Forms.TextBox()
        Me.txtStdGoodCode = New System.Windows.Forms.TextBox()
        Me.BatchFlg = New System.Windows.Forms.CheckBox()
        Me.LifeTime = New System.Windows.Forms.TextBox()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.MinStock = New System.Windows.Forms.TextBox()
        Me.txtDetailCode = New System.Windows.Forms.TextBox()
        Me.txtDetailName = New System.Windows.Forms.TextBox()
        Me.txtPlaceDsc = New System.Windows.Forms.TextBox()
        Me.txtMinStock2 = New System.Windows.Forms.TextBox()
        Me.txtMinStock3 = New System.Windows.Forms.TextBox()
        Me.Ratio = New System.Windows.Forms.TextBox()
        Me.OrderAmount = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDetailName = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabFee = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtRName3 = New System.Windows.Forms.TextBox()
        Me.txtRName2 = New System.Windows.Forms.TextBox()
        Me.txtRName1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtt3 = New System.Windows.Forms.TextBox()
        Me.txtt2 = New System.Windows.Forms.TextBox()
        Me.txtt1 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtc1 = New System.Windows.Forms.TextBox()
        Me.txtc2 = New System.Windows.Forms.TextBox()
        Me.txtc3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New DevExpress.XtraEditors.GroupControl()
        Me.GoodImage = New System.Windows.Forms.PictureBox()
        Me.cmbDist4 = New System.Windows.Forms.ComboBox()
        Me.cmbDist3 = New System.Windows.Forms.ComboBox()
        Me.cmbDist2 = New System.Windows.Forms.ComboBox()
        Me.cmbDist1 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtcredit4 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtmarj4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtcredit3 = New System.Windows.Forms.TextBox()
        Me.txtcredit2 = New System.Windows.Forms.TextBox()
        Me.txtcredit1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtmarj1 = New System.Windows.Forms.TextBox()
        Me.Txtmarj2 = New System.Windows.Forms.TextBox()
        Me.txtmarj3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.AvgFee = New System.Windows.Forms.TextBox()
        Me.StandardFee = New System.Windows.Forms.TextBox()
        Me.TabSpec = New System.Windows.Forms.TabPage()
        Me._dcmSpec_15 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_14 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_13 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_12 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_11 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_10 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_9 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_8 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_7 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_6 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_5 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_4 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_3 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_2 = New System.Windows.Forms.ComboBox()
        Me._dcmSpec_1 = New System.Windows.Forms.ComboBox()
        Me._SpecDesc_1 = New System.Windows.Forms.Label()
        Me._SpecDesc_2 = New System.Windows.Forms.Label()
        Me._SpecDesc_3 = New System.Windows.Forms.Label()
        Me._SpecDesc_4 = New System.Windows.Forms.Label()
        Me._SpecDesc_5 = New System.Windows.Forms.Label()
        Me._SpecDesc_6 = New System.Windows.Forms.Label()
        Me._SpecDesc_7 = New System.Windows.Forms.Label()
        Me._SpecDesc_8 = New System.Windows.Forms.Label()
        Me._SpecDesc_9 = New System.Windows.Forms.Label()
        Me._SpecDesc_10 = New System.Windows.Forms.Label()
        Me._SpecDesc_11 = New System.Windows.Forms.Label()
        Me._SpecDesc_12 = New System.Windows.Forms.Label()
        Me._SpecDesc_13 = New System.Windows.Forms.Label()
        Me._SpecDesc_14 = New System.Windows.Forms.Label()
        Me._SpecDesc_15 = New System.Windows.Forms.Label()
        Me.TabOther = New System.Windows.Forms.TabPage()
        Me.OtherN1C = New System.Windows.Forms.Label()
        Me.OtherN2C = New System.Windows.Forms.Label()
        Me.OtherD1C = New System.Windows.Forms.Label()
        Me._OtherTC_1 = New System.Windows.Forms.Label()
        Me._OtherTC_2 = New System.Windows.Forms.Label()
        Me._OtherTC_3 = New System.Windows.Forms.Label()
        Me._OtherTC_4 = New System.Windows.Forms.Label()
        Me._OtherTC_5 = New System.Windows.Forms.Label()
        Me._OtherTC_6 = New System.Windows.Forms.Label()
        Me._OtherTC_7 = New System.Windows.Forms.Label()
        Me._OtherTC_8 = New System.Windows.Forms.Label()
        Me.OtherD1 = New System.Windows.Forms.MaskedTextBox()
        Me._OtherT_2 = New System.Windows.Forms.TextBox()
        Me._OtherT_3 = New System.Windows.Forms.TextBox()
        Me._OtherT_4 = New System.Windows.Forms.TextBox()
        Me._OtherT_5 = New System.Windows.Forms.TextBox()
        Me._OtherT_6 = New System.Windows.Forms.TextBox()
        Me._OtherT_7 = New System.Windows.Forms.TextBox()
        Me._OtherT_8 = New System.Windows.Forms.TextBox()
        Me.OtherN1 = New System.Windows.Forms.TextBox()
        Me.OtherN2 = New System.Windows.Forms.TextBox()
        Me._OtherT_1 = New System.Windows.Forms.TextBox()
        Me.Frame4 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LabelList = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Frame3 = New DevExpress.XtraEditors.GroupControl()
        Me.GoodName = New System.Windows.Forms.TextBox()
        Me.cmbCatCode = New System.Windows.Forms.ComboBox()
        Me.adcGoodCat = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkBound = New System.Windows.Forms.CheckBox()
        Me.GoodCode = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.CatCode = New System.Windows.Forms.TextBox()
        Me.GrpName = New System.Windows.Forms.TextBox()
        Me.GrpCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.OtherT = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OtherTC = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SpecDesc = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.adcGoodBNDSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcGood = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.SplitList = New System.Windows.Forms.SplitContainer()
        Me.GridGood = New DevExpress.XtraGrid.GridControl()
        Me.VGood = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CmdListSave = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ChkGoodCodeSys = New System.Windows.Forms.CheckBox()
        Me.ChkHeader = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.SSTab1.SuspendLayout()
        Me.TabGood.SuspendLayout()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.TabFee.SuspendLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GoodImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSpec.SuspendLayout()
        Me.TabOther.SuspendLayout()
        CType(Me.Frame4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.adcGoodCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpecDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcGoodBNDSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcGood.SuspendLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SplitList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitList.Panel1.SuspendLayout()
        Me.SplitList.Panel2.SuspendLayout()
        Me.SplitList.SuspendLayout()
        CType(Me.GridGood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRefresh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.Location = New System.Drawing.Point(8, 16)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRefresh.Size = New System.Drawing.Size(25, 27)
        Me.cmdRefresh.TabIndex = 27
        Me.cmdRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdRefresh, "بازیابی")
        Me.cmdRefresh.UseVisualStyleBackColor = False
        '
        'CmdNewGoodCode
        '
        Me.CmdNewGoodCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdNewGoodCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdNewGoodCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdNewGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdNewGoodCode.Image = CType(resources.GetObject("CmdNewGoodCode.Image"), System.Drawing.Image)
        Me.CmdNewGoodCode.Location = New System.Drawing.Point(39, 17)
        Me.CmdNewGoodCode.Name = "CmdNewGoodCode"
        Me.CmdNewGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdNewGoodCode.Size = New System.Drawing.Size(25, 27)
        Me.CmdNewGoodCode.TabIndex = 28
        Me.CmdNewGoodCode.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.CmdNewGoodCode, "پیشنهاد کد کالا")
        Me.CmdNewGoodCode.UseVisualStyleBackColor = False
        '
        'CmdLoadExcel
        '
        Me.CmdLoadExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdLoadExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLoadExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLoadExcel.Image = CType(resources.GetObject("CmdLoadExcel.Image"), System.Drawing.Image)
        Me.CmdLoadExcel.Location = New System.Drawing.Point(111, 17)
        Me.CmdLoadExcel.Name = "CmdLoadExcel"
        Me.CmdLoadExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdLoadExcel.Size = New System.Drawing.Size(70, 29)
        Me.CmdLoadExcel.TabIndex = 24
        Me.CmdLoadExcel.Text = "بارگذاری"
        Me.CmdLoadExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.CmdLoadExcel, "بار گذاری فایل اکسل")
        Me.CmdLoadExcel.UseVisualStyleBackColor = False
        '
        'CmdExportExcel
        '
        Me.CmdExportExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdExportExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExportExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExportExcel.Image = CType(resources.GetObject("CmdExportExcel.Image"), System.Drawing.Image)
        Me.CmdExportExcel.Location = New System.Drawing.Point(17, 14)
        Me.CmdExportExcel.Name = "CmdExportExcel"
        Me.CmdExportExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExportExcel.Size = New System.Drawing.Size(70, 29)
        Me.CmdExportExcel.TabIndex = 25
        Me.CmdExportExcel.Text = "خروجی"
        Me.CmdExportExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.CmdExportExcel, "خروجی اکسل")
        Me.CmdExportExcel.UseVisualStyleBackColor = False
        '
        'CmdRemPic
        '
        Me.CmdRemPic.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdRemPic.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRemPic.ForeColor = System.Drawing.Color.Brown
        Me.CmdRemPic.Image = CType(resources.GetObject("CmdRemPic.Image"), System.Drawing.Image)
        Me.CmdRemPic.Location = New System.Drawing.Point(477, 145)
        Me.CmdRemPic.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdRemPic.Name = "CmdRemPic"
        Me.CmdRemPic.Size = New System.Drawing.Size(16, 17)
        Me.CmdRemPic.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.CmdRemPic, "حذف کردن عکس")
        Me.CmdRemPic.UseVisualStyleBackColor = True
        '
        'CmdAddPic
        '
        Me.CmdAddPic.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdAddPic.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdAddPic.ForeColor = System.Drawing.Color.Brown
        Me.CmdAddPic.Image = CType(resources.GetObject("CmdAddPic.Image"), System.Drawing.Image)
        Me.CmdAddPic.Location = New System.Drawing.Point(498, 145)
        Me.CmdAddPic.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdAddPic.Name = "CmdAddPic"
        Me.CmdAddPic.Size = New System.Drawing.Size(16, 17)
        Me.CmdAddPic.TabIndex = 197
        Me.ToolTip1.SetToolTip(Me.CmdAddPic, "اضافه کردن عکس")
        Me.CmdAddPic.UseVisualStyleBackColor = True
        '
        'SSTab1
        '
        Me.SSTab1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.SSTab1.Controls.Add(Me.TabGood)
        Me.SSTab1.Controls.Add(Me.TabFee)
        Me.SSTab1.Controls.Add(Me.TabSpec)
        Me.SSTab1.Controls.Add(Me.TabOther)
        Me.SSTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSTab1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(3, 74)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSTab1.SelectedIndex = 3
        Me.SSTab1.Size = New System.Drawing.Size(638, 357)
        Me.SSTab1.TabIndex = 1
        '
        'TabGood
        '
        Me.TabGood.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabGood.Controls.Add(Me.Frame2)
        Me.TabGood.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabGood.Location = New System.Drawing.Point(22, 4)
        Me.TabGood.Name = "TabGood"
        Me.TabGood.Size = New System.Drawing.Size(612, 349)
        Me.TabGood.TabIndex = 3
        Me.TabGood.Text = "مشخصات"
        '
        'Frame2
        '
        Me.Frame2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Frame2.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Appearance.Options.UseBackColor = True
        Me.Frame2.Appearance.Options.UseForeColor = True
        Me.Frame2.Controls.Add(Me.chkMaliat)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.dcmGoodSource)
        Me.Frame2.Controls.Add(Me._dcmCountunit_2)
        Me.Frame2.Controls.Add(Me._dcmCountunit_1)
        Me.Frame2.Controls.Add(Me.Frame1)
        Me.Frame2.Controls.Add(Me.txtLeadTime)
        Me.Frame2.Controls.Add(Me.txtStdRate)
        Me.Frame2.Controls.Add(Me.txtStdGoodCode)
        Me.Frame2.Controls.Add(Me.BatchFlg)
        Me.Frame2.Controls.Add(Me.LifeTime)
        Me.Frame2.Controls.Add(Me.cmdHelp)
        Me.Frame2.Controls.Add(Me.MinStock)
        Me.Frame2.Controls.Add(Me.txtDetailCode)
        Me.Frame2.Controls.Add(Me.txtDetailName)
        Me.Frame2.Controls.Add(Me.txtPlaceDsc)
        Me.Frame2.Controls.Add(Me.txtMinStock2)
        Me.Frame2.Controls.Add(Me.txtMinStock3)
        Me.Frame2.Controls.Add(Me.Ratio)
        Me.Frame2.Controls.Add(Me.OrderAmount)
        Me.Frame2.Controls.Add(Me.Label31)
        Me.Frame2.Controls.Add(Me.Label33)
        Me.Frame2.Controls.Add(Me.Label32)
        Me.Frame2.Controls.Add(Me.Label30)
        Me.Frame2.Controls.Add(Me.Label28)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.lblDetailName)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label19)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.ShowCaption = False
        Me.Frame2.Size = New System.Drawing.Size(612, 349)
        Me.Frame2.TabIndex = 0
        '
        'chkMaliat
        '
        Me.chkMaliat.BackColor = System.Drawing.SystemColors.Control
        Me.chkMaliat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMaliat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMaliat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMaliat.Location = New System.Drawing.Point(16, 233)
        Me.chkMaliat.Name = "chkMaliat"
        Me.chkMaliat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMaliat.Size = New System.Drawing.Size(23, 17)
        Me.chkMaliat.TabIndex = 21
        Me.chkMaliat.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(148, 17)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "مالیات ارزش افزوده"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dcmGoodSource
        '
        Me.dcmGoodSource.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.dcmGoodSource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.dcmGoodSource.DisplayMember = "desc"
        Me.dcmGoodSource.FormattingEnabled = True
        Me.dcmGoodSource.Location = New System.Drawing.Point(352, 241)
        Me.dcmGoodSource.Name = "dcmGoodSource"
        Me.dcmGoodSource.Size = New System.Drawing.Size(171, 21)
        Me.dcmGoodSource.TabIndex = 14
        Me.dcmGoodSource.ValueMember = "code"
        '
        '_dcmCountunit_2
        '
        Me._dcmCountunit_2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmCountunit_2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmCountunit_2.FormattingEnabled = True
        Me._dcmCountunit_2.Location = New System.Drawing.Point(220, 39)
        Me._dcmCountunit_2.Name = "_dcmCountunit_2"
        Me._dcmCountunit_2.Size = New System.Drawing.Size(273, 21)
        Me._dcmCountunit_2.TabIndex = 5
        '
        '_dcmCountunit_1
        '
        Me._dcmCountunit_1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmCountunit_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmCountunit_1.FormattingEnabled = True
        Me._dcmCountunit_1.Location = New System.Drawing.Point(220, 11)
        Me._dcmCountunit_1.Name = "_dcmCountunit_1"
        Me._dcmCountunit_1.Size = New System.Drawing.Size(273, 21)
        Me._dcmCountunit_1.TabIndex = 1
        '
        'Frame1
        '
        Me.Frame1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Frame1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Appearance.Options.UseBackColor = True
        Me.Frame1.Appearance.Options.UseForeColor = True
        Me.Frame1.Controls.Add(Me._dcmLatinCountUnit_2)
        Me.Frame1.Controls.Add(Me._dcmLatinCountUnit_1)
        Me.Frame1.Controls.Add(Me.LatinName)
        Me.Frame1.Controls.Add(Me.Label29)
        Me.Frame1.Controls.Add(Me.Label34)
        Me.Frame1.Controls.Add(Me.Label35)
        Me.Frame1.Location = New System.Drawing.Point(184, 66)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(410, 84)
        Me.Frame1.TabIndex = 102
        Me.Frame1.Text = "لاتين"
        '
        '_dcmLatinCountUnit_2
        '
        Me._dcmLatinCountUnit_2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmLatinCountUnit_2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmLatinCountUnit_2.FormattingEnabled = True
        Me._dcmLatinCountUnit_2.Location = New System.Drawing.Point(6, 49)
        Me._dcmLatinCountUnit_2.Name = "_dcmLatinCountUnit_2"
        Me._dcmLatinCountUnit_2.Size = New System.Drawing.Size(121, 21)
        Me._dcmLatinCountUnit_2.TabIndex = 8
        '
        '_dcmLatinCountUnit_1
        '
        Me._dcmLatinCountUnit_1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmLatinCountUnit_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmLatinCountUnit_1.FormattingEnabled = True
        Me._dcmLatinCountUnit_1.Location = New System.Drawing.Point(181, 49)
        Me._dcmLatinCountUnit_1.Name = "_dcmLatinCountUnit_1"
        Me._dcmLatinCountUnit_1.Size = New System.Drawing.Size(128, 21)
        Me._dcmLatinCountUnit_1.TabIndex = 7
        '
        'LatinName
        '
        Me.LatinName.AcceptsReturn = True
        Me.LatinName.BackColor = System.Drawing.SystemColors.Window
        Me.LatinName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LatinName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LatinName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LatinName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LatinName.Location = New System.Drawing.Point(6, 16)
        Me.LatinName.MaxLength = 250
        Me.LatinName.Name = "LatinName"
        Me.LatinName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LatinName.Size = New System.Drawing.Size(345, 20)
        Me.LatinName.TabIndex = 6
        Me.LatinName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(363, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(20, 13)
        Me.Label29.TabIndex = 105
        Me.Label29.Text = "نام"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(311, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(82, 13)
        Me.Label34.TabIndex = 104
        Me.Label34.Text = "واحد شمارش"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(133, 52)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(48, 13)
        Me.Label35.TabIndex = 103
        Me.Label35.Text = "واحد دوم"
        '
        'txtLeadTime
        '
        Me.txtLeadTime.AcceptsReturn = True
        Me.txtLeadTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLeadTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeadTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLeadTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeadTime.Location = New System.Drawing.Point(13, 206)
        Me.txtLeadTime.MaxLength = 0
        Me.txtLeadTime.Name = "txtLeadTime"
        Me.txtLeadTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLeadTime.Size = New System.Drawing.Size(65, 21)
        Me.txtLeadTime.TabIndex = 20
        Me.txtLeadTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStdRate
        '
        Me.txtStdRate.AcceptsReturn = True
        Me.txtStdRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtStdRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStdRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStdRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtStdRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStdRate.Location = New System.Drawing.Point(275, 187)
        Me.txtStdRate.MaxLength = 5
        Me.txtStdRate.Name = "txtStdRate"
        Me.txtStdRate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtStdRate.Size = New System.Drawing.Size(49, 21)
        Me.txtStdRate.TabIndex = 11
        Me.txtStdRate.Text = "1"
        Me.txtStdRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStdGoodCode
        '
        Me.txtStdGoodCode.AcceptsReturn = True
        Me.txtStdGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtStdGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStdGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStdGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtStdGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStdGoodCode.Location = New System.Drawing.Point(410, 187)
        Me.txtStdGoodCode.MaxLength = 0
        Me.txtStdGoodCode.Name = "txtStdGoodCode"
        Me.txtStdGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtStdGoodCode.Size = New System.Drawing.Size(113, 21)
        Me.txtStdGoodCode.TabIndex = 10
        Me.txtStdGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BatchFlg
        '
        Me.BatchFlg.BackColor = System.Drawing.SystemColors.Control
        Me.BatchFlg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BatchFlg.Cursor = System.Windows.Forms.Cursors.Default
        Me.BatchFlg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BatchFlg.Location = New System.Drawing.Point(16, 35)
        Me.BatchFlg.Name = "BatchFlg"
        Me.BatchFlg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BatchFlg.Size = New System.Drawing.Size(23, 17)
        Me.BatchFlg.TabIndex = 4
        Me.BatchFlg.UseVisualStyleBackColor = False
        '
        'LifeTime
        '
        Me.LifeTime.AcceptsReturn = True
        Me.LifeTime.BackColor = System.Drawing.SystemColors.Window
        Me.LifeTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LifeTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LifeTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LifeTime.ForeColor = System.Drawing.Color.Black
        Me.LifeTime.Location = New System.Drawing.Point(13, 78)
        Me.LifeTime.MaxLength = 20
        Me.LifeTime.Name = "LifeTime"
        Me.LifeTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LifeTime.Size = New System.Drawing.Size(65, 21)
        Me.LifeTime.TabIndex = 15
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(161, 76)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(17, 17)
        Me.cmdHelp.TabIndex = 96
        Me.cmdHelp.Text = "؟"
        Me.cmdHelp.UseVisualStyleBackColor = False
        Me.cmdHelp.Visible = False
        '
        'MinStock
        '
        Me.MinStock.AcceptsReturn = True
        Me.MinStock.BackColor = System.Drawing.SystemColors.Window
        Me.MinStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MinStock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MinStock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MinStock.Location = New System.Drawing.Point(13, 155)
        Me.MinStock.MaxLength = 13
        Me.MinStock.Name = "MinStock"
        Me.MinStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinStock.Size = New System.Drawing.Size(65, 20)
        Me.MinStock.TabIndex = 18
        '
        'txtDetailCode
        '
        Me.txtDetailCode.AcceptsReturn = True
        Me.txtDetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailCode.Location = New System.Drawing.Point(458, 215)
        Me.txtDetailCode.MaxLength = 6
        Me.txtDetailCode.Name = "txtDetailCode"
        Me.txtDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDetailCode.Size = New System.Drawing.Size(65, 20)
        Me.txtDetailCode.TabIndex = 12
        '
        'txtDetailName
        '
        Me.txtDetailName.AcceptsReturn = True
        Me.txtDetailName.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailName.ForeColor = System.Drawing.Color.Blue
        Me.txtDetailName.Location = New System.Drawing.Point(214, 215)
        Me.txtDetailName.MaxLength = 50
        Me.txtDetailName.Name = "txtDetailName"
        Me.txtDetailName.ReadOnly = True
        Me.txtDetailName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailName.Size = New System.Drawing.Size(241, 21)
        Me.txtDetailName.TabIndex = 13
        Me.txtDetailName.TabStop = False
        Me.txtDetailName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPlaceDsc
        '
        Me.txtPlaceDsc.AcceptsReturn = True
        Me.txtPlaceDsc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlaceDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlaceDsc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlaceDsc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPlaceDsc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPlaceDsc.Location = New System.Drawing.Point(262, 159)
        Me.txtPlaceDsc.MaxLength = 50
        Me.txtPlaceDsc.Name = "txtPlaceDsc"
        Me.txtPlaceDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPlaceDsc.Size = New System.Drawing.Size(261, 21)
        Me.txtPlaceDsc.TabIndex = 9
        Me.txtPlaceDsc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMinStock2
        '
        Me.txtMinStock2.AcceptsReturn = True
        Me.txtMinStock2.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinStock2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinStock2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMinStock2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMinStock2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMinStock2.Location = New System.Drawing.Point(13, 104)
        Me.txtMinStock2.MaxLength = 13
        Me.txtMinStock2.Name = "txtMinStock2"
        Me.txtMinStock2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMinStock2.Size = New System.Drawing.Size(65, 20)
        Me.txtMinStock2.TabIndex = 16
        '
        'txtMinStock3
        '
        Me.txtMinStock3.AcceptsReturn = True
        Me.txtMinStock3.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinStock3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinStock3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMinStock3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMinStock3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMinStock3.Location = New System.Drawing.Point(13, 130)
        Me.txtMinStock3.MaxLength = 13
        Me.txtMinStock3.Name = "txtMinStock3"
        Me.txtMinStock3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMinStock3.Size = New System.Drawing.Size(65, 20)
        Me.txtMinStock3.TabIndex = 17
        '
        'Ratio
        '
        Me.Ratio.AcceptsReturn = True
        Me.Ratio.BackColor = System.Drawing.SystemColors.Window
        Me.Ratio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ratio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ratio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Ratio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ratio.Location = New System.Drawing.Point(13, 12)
        Me.Ratio.MaxLength = 13
        Me.Ratio.Name = "Ratio"
        Me.Ratio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ratio.Size = New System.Drawing.Size(85, 20)
        Me.Ratio.TabIndex = 2
        '
        'OrderAmount
        '
        Me.OrderAmount.AcceptsReturn = True
        Me.OrderAmount.BackColor = System.Drawing.SystemColors.Window
        Me.OrderAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OrderAmount.Location = New System.Drawing.Point(13, 181)
        Me.OrderAmount.MaxLength = 13
        Me.OrderAmount.Name = "OrderAmount"
        Me.OrderAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderAmount.Size = New System.Drawing.Size(65, 20)
        Me.OrderAmount.TabIndex = 19
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(81, 208)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(81, 13)
        Me.Label31.TabIndex = 101
        Me.Label31.Text = " زمان تدارك (روز)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(330, 187)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(73, 17)
        Me.Label33.TabIndex = 100
        Me.Label33.Text = "نسبت تبديل"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(529, 189)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(66, 13)
        Me.Label32.TabIndex = 99
        Me.Label32.Text = " كد استاندارد"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(13, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(98, 17)
        Me.Label30.TabIndex = 98
        Me.Label30.Text = "فعال"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(81, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(66, 13)
        Me.Label28.TabIndex = 97
        Me.Label28.Text = "طول عمر كالا"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(505, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "واحد شمارش اول"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(81, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "نقطه سفارش"
        '
        'lblDetailName
        '
        Me.lblDetailName.AutoSize = True
        Me.lblDetailName.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDetailName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailName.Location = New System.Drawing.Point(534, 217)
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDetailName.Size = New System.Drawing.Size(40, 13)
        Me.lblDetailName.TabIndex = 59
        Me.lblDetailName.Text = " تفصيل"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(529, 161)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "محل استقرار"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(81, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "حداقل موجودي"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(81, 132)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 56
        Me.Label12.Text = "حداكثر موجودي"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(505, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "واحد شمارش دوم"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(104, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(110, 13)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "نسبت واحد دوم به اول"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(81, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "ميزان سفارش"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(531, 244)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "گریدکالا"
        '
        'TabFee
        '
        Me.TabFee.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabFee.Controls.Add(Me.GroupBox2)
        Me.TabFee.Controls.Add(Me.GroupBox1)
        Me.TabFee.Controls.Add(Me.Label16)
        Me.TabFee.Controls.Add(Me.Label14)
        Me.TabFee.Controls.Add(Me.Label9)
        Me.TabFee.Controls.Add(Me.AvgFee)
        Me.TabFee.Controls.Add(Me.StandardFee)
        Me.TabFee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabFee.Location = New System.Drawing.Point(22, 4)
        Me.TabFee.Name = "TabFee"
        Me.TabFee.Size = New System.Drawing.Size(612, 349)
        Me.TabFee.TabIndex = 2
        Me.TabFee.Text = "تصاویر"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtRName3)
        Me.GroupBox2.Controls.Add(Me.txtRName2)
        Me.GroupBox2.Controls.Add(Me.txtRName1)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.txtt3)
        Me.GroupBox2.Controls.Add(Me.txtt2)
        Me.GroupBox2.Controls.Add(Me.txtt1)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.txtc1)
        Me.GroupBox2.Controls.Add(Me.txtc2)
        Me.GroupBox2.Controls.Add(Me.txtc3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 221)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(612, 128)
        Me.GroupBox2.TabIndex = 85
        Me.GroupBox2.Text = "رقبا"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Salmon
        Me.Label27.Location = New System.Drawing.Point(474, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(67, 14)
        Me.Label27.TabIndex = 104
        Me.Label27.Text = "تولیدکننده 3"
        Me.Label27.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Salmon
        Me.Label36.Location = New System.Drawing.Point(474, 57)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(63, 14)
        Me.Label36.TabIndex = 103
        Me.Label36.Text = "تولیدکننده2"
        Me.Label36.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Salmon
        Me.Label39.Location = New System.Drawing.Point(474, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(63, 14)
        Me.Label39.TabIndex = 102
        Me.Label39.Text = "تولیدکننده1"
        Me.Label39.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(414, 82)
        Me.TextBox1.MaxLength = 13
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(54, 21)
        Me.TextBox1.TabIndex = 101
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(414, 55)
        Me.TextBox2.MaxLength = 13
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(54, 21)
        Me.TextBox2.TabIndex = 100
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(414, 26)
        Me.TextBox3.MaxLength = 13
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(54, 21)
        Me.TextBox3.TabIndex = 99
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox3.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label26.Location = New System.Drawing.Point(339, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(42, 14)
        Me.Label26.TabIndex = 98
        Me.Label26.Text = "رقیب 3"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label25.Location = New System.Drawing.Point(339, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(38, 14)
        Me.Label25.TabIndex = 97
        Me.Label25.Text = "رقیب2"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label18.Location = New System.Drawing.Point(339, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(38, 14)
        Me.Label18.TabIndex = 96
        Me.Label18.Text = "رقیب1"
        '
        'txtRName3
        '
        Me.txtRName3.AcceptsReturn = True
        Me.txtRName3.BackColor = System.Drawing.SystemColors.Window
        Me.txtRName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRName3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRName3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRName3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRName3.Location = New System.Drawing.Point(279, 83)
        Me.txtRName3.MaxLength = 13
        Me.txtRName3.Name = "txtRName3"
        Me.txtRName3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRName3.Size = New System.Drawing.Size(54, 21)
        Me.txtRName3.TabIndex = 95
        Me.txtRName3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRName2
        '
        Me.txtRName2.AcceptsReturn = True
        Me.txtRName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRName2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRName2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRName2.Location = New System.Drawing.Point(279, 56)
        Me.txtRName2.MaxLength = 13
        Me.txtRName2.Name = "txtRName2"
        Me.txtRName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRName2.Size = New System.Drawing.Size(54, 21)
        Me.txtRName2.TabIndex = 94
        Me.txtRName2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRName1
        '
        Me.txtRName1.AcceptsReturn = True
        Me.txtRName1.BackColor = System.Drawing.SystemColors.Window
        Me.txtRName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRName1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRName1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRName1.Location = New System.Drawing.Point(279, 27)
        Me.txtRName1.MaxLength = 13
        Me.txtRName1.Name = "txtRName1"
        Me.txtRName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRName1.Size = New System.Drawing.Size(54, 21)
        Me.txtRName1.TabIndex = 93
        Me.txtRName1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(84, 84)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(30, 14)
        Me.Label41.TabIndex = 89
        Me.Label41.Text = "مدت"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(84, 58)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(30, 14)
        Me.Label42.TabIndex = 88
        Me.Label42.Text = "مدت"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(84, 30)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(30, 14)
        Me.Label43.TabIndex = 87
        Me.Label43.Text = "مدت"
        '
        'txtt3
        '
        Me.txtt3.AcceptsReturn = True
        Me.txtt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtt3.Location = New System.Drawing.Point(155, 83)
        Me.txtt3.Name = "txtt3"
        Me.txtt3.Size = New System.Drawing.Size(54, 21)
        Me.txtt3.TabIndex = 83
        '
        'txtt2
        '
        Me.txtt2.AcceptsReturn = True
        Me.txtt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtt2.Location = New System.Drawing.Point(155, 55)
        Me.txtt2.Name = "txtt2"
        Me.txtt2.Size = New System.Drawing.Size(54, 21)
        Me.txtt2.TabIndex = 81
        '
        'txtt1
        '
        Me.txtt1.AcceptsReturn = True
        Me.txtt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtt1.Location = New System.Drawing.Point(155, 28)
        Me.txtt1.Name = "txtt1"
        Me.txtt1.Size = New System.Drawing.Size(54, 21)
        Me.txtt1.TabIndex = 79
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(214, 30)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(39, 14)
        Me.Label44.TabIndex = 84
        Me.Label44.Text = "تخفیف"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(215, 58)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(39, 14)
        Me.Label45.TabIndex = 85
        Me.Label45.Text = "تخفیف"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(214, 84)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(39, 14)
        Me.Label46.TabIndex = 86
        Me.Label46.Text = "تخفیف"
        '
        'txtc1
        '
        Me.txtc1.AcceptsReturn = True
        Me.txtc1.BackColor = System.Drawing.SystemColors.Window
        Me.txtc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtc1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtc1.Location = New System.Drawing.Point(24, 28)
        Me.txtc1.MaxLength = 13
        Me.txtc1.Name = "txtc1"
        Me.txtc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtc1.Size = New System.Drawing.Size(54, 21)
        Me.txtc1.TabIndex = 78
        Me.txtc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtc2
        '
        Me.txtc2.AcceptsReturn = True
        Me.txtc2.BackColor = System.Drawing.SystemColors.Window
        Me.txtc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtc2.Location = New System.Drawing.Point(24, 57)
        Me.txtc2.MaxLength = 13
        Me.txtc2.Name = "txtc2"
        Me.txtc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtc2.Size = New System.Drawing.Size(54, 21)
        Me.txtc2.TabIndex = 80
        Me.txtc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtc3
        '
        Me.txtc3.AcceptsReturn = True
        Me.txtc3.BackColor = System.Drawing.SystemColors.Window
        Me.txtc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtc3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtc3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtc3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtc3.Location = New System.Drawing.Point(24, 83)
        Me.txtc3.MaxLength = 13
        Me.txtc3.Name = "txtc3"
        Me.txtc3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtc3.Size = New System.Drawing.Size(54, 21)
        Me.txtc3.TabIndex = 82
        Me.txtc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdRemPic)
        Me.GroupBox1.Controls.Add(Me.CmdAddPic)
        Me.GroupBox1.Controls.Add(Me.GoodImage)
        Me.GroupBox1.Controls.Add(Me.cmbDist4)
        Me.GroupBox1.Controls.Add(Me.cmbDist3)
        Me.GroupBox1.Controls.Add(Me.cmbDist2)
        Me.GroupBox1.Controls.Add(Me.cmbDist1)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.txtcredit4)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.txtmarj4)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtcredit3)
        Me.GroupBox1.Controls.Add(Me.txtcredit2)
        Me.GroupBox1.Controls.Add(Me.txtcredit1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtmarj1)
        Me.GroupBox1.Controls.Add(Me.Txtmarj2)
        Me.GroupBox1.Controls.Add(Me.txtmarj3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(612, 349)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.Text = "تصویر"
        '
        'GoodImage
        '
        Me.GoodImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.GoodImage.Location = New System.Drawing.Point(24, 36)
        Me.GoodImage.Margin = New System.Windows.Forms.Padding(2)
        Me.GoodImage.Name = "GoodImage"
        Me.GoodImage.Size = New System.Drawing.Size(427, 126)
        Me.GoodImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.GoodImage.TabIndex = 196
        Me.GoodImage.TabStop = False
        '
        'cmbDist4
        '
        Me.cmbDist4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDist4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDist4.FormattingEnabled = True
        Me.cmbDist4.Items.AddRange(New Object() {"هجرت", "فردوس", "محیا", "جهان فارمد", "پویش الک", "طب نوین", "داروپخش"})
        Me.cmbDist4.Location = New System.Drawing.Point(427, 193)
        Me.cmbDist4.Name = "cmbDist4"
        Me.cmbDist4.Size = New System.Drawing.Size(101, 21)
        Me.cmbDist4.TabIndex = 86
        Me.cmbDist4.Visible = False
        '
        'cmbDist3
        '
        Me.cmbDist3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDist3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDist3.FormattingEnabled = True
        Me.cmbDist3.Items.AddRange(New Object() {"هجرت", "فردوس", "محیا", "جهان فارمد", "پویش الک", "طب نوین", "داروپخش"})
        Me.cmbDist3.Location = New System.Drawing.Point(427, 187)
        Me.cmbDist3.Name = "cmbDist3"
        Me.cmbDist3.Size = New System.Drawing.Size(101, 21)
        Me.cmbDist3.TabIndex = 85
        Me.cmbDist3.Visible = False
        '
        'cmbDist2
        '
        Me.cmbDist2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDist2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDist2.FormattingEnabled = True
        Me.cmbDist2.Items.AddRange(New Object() {"هجرت", "فردوس", "محیا", "جهان فارمد", "پویش الک", "طب نوین", "داروپخش"})
        Me.cmbDist2.Location = New System.Drawing.Point(427, 181)
        Me.cmbDist2.Name = "cmbDist2"
        Me.cmbDist2.Size = New System.Drawing.Size(101, 21)
        Me.cmbDist2.TabIndex = 84
        Me.cmbDist2.Visible = False
        '
        'cmbDist1
        '
        Me.cmbDist1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDist1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDist1.FormattingEnabled = True
        Me.cmbDist1.Items.AddRange(New Object() {"هجرت", "فردوس", "محیا", "جهان فارمد", "پویش الک", "طب نوین", "داروپخش"})
        Me.cmbDist1.Location = New System.Drawing.Point(427, 186)
        Me.cmbDist1.Name = "cmbDist1"
        Me.cmbDist1.Size = New System.Drawing.Size(101, 21)
        Me.cmbDist1.TabIndex = 83
        Me.cmbDist1.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(154, 195)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(30, 14)
        Me.Label37.TabIndex = 82
        Me.Label37.Text = "مدت"
        Me.Label37.Visible = False
        '
        'txtcredit4
        '
        Me.txtcredit4.AcceptsReturn = True
        Me.txtcredit4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcredit4.Location = New System.Drawing.Point(37, 194)
        Me.txtcredit4.Name = "txtcredit4"
        Me.txtcredit4.Size = New System.Drawing.Size(99, 21)
        Me.txtcredit4.TabIndex = 7
        Me.txtcredit4.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(356, 195)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(39, 14)
        Me.Label38.TabIndex = 81
        Me.Label38.Text = "تخفیف"
        Me.Label38.Visible = False
        '
        'txtmarj4
        '
        Me.txtmarj4.AcceptsReturn = True
        Me.txtmarj4.BackColor = System.Drawing.SystemColors.Window
        Me.txtmarj4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmarj4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtmarj4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtmarj4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtmarj4.Location = New System.Drawing.Point(231, 194)
        Me.txtmarj4.MaxLength = 13
        Me.txtmarj4.Name = "txtmarj4"
        Me.txtmarj4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtmarj4.Size = New System.Drawing.Size(89, 21)
        Me.txtmarj4.TabIndex = 6
        Me.txtmarj4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtmarj4.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(154, 189)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(30, 14)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "مدت"
        Me.Label24.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(154, 183)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(30, 14)
        Me.Label22.TabIndex = 73
        Me.Label22.Text = "مدت"
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(154, 189)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(30, 14)
        Me.Label21.TabIndex = 72
        Me.Label21.Text = "مدت"
        Me.Label21.Visible = False
        '
        'txtcredit3
        '
        Me.txtcredit3.AcceptsReturn = True
        Me.txtcredit3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcredit3.Location = New System.Drawing.Point(37, 188)
        Me.txtcredit3.Name = "txtcredit3"
        Me.txtcredit3.Size = New System.Drawing.Size(99, 21)
        Me.txtcredit3.TabIndex = 5
        Me.txtcredit3.Visible = False
        '
        'txtcredit2
        '
        Me.txtcredit2.AcceptsReturn = True
        Me.txtcredit2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcredit2.Location = New System.Drawing.Point(37, 182)
        Me.txtcredit2.Name = "txtcredit2"
        Me.txtcredit2.Size = New System.Drawing.Size(99, 21)
        Me.txtcredit2.TabIndex = 3
        Me.txtcredit2.Visible = False
        '
        'txtcredit1
        '
        Me.txtcredit1.AcceptsReturn = True
        Me.txtcredit1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcredit1.Location = New System.Drawing.Point(37, 187)
        Me.txtcredit1.Name = "txtcredit1"
        Me.txtcredit1.Size = New System.Drawing.Size(99, 21)
        Me.txtcredit1.TabIndex = 1
        Me.txtcredit1.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(358, 189)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(39, 14)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "تخفیف"
        Me.Label10.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(355, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(39, 14)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "تخفیف"
        Me.Label15.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(356, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(39, 14)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "تخفیف"
        Me.Label17.Visible = False
        '
        'txtmarj1
        '
        Me.txtmarj1.AcceptsReturn = True
        Me.txtmarj1.BackColor = System.Drawing.SystemColors.Window
        Me.txtmarj1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmarj1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtmarj1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtmarj1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtmarj1.Location = New System.Drawing.Point(230, 188)
        Me.txtmarj1.MaxLength = 13
        Me.txtmarj1.Name = "txtmarj1"
        Me.txtmarj1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtmarj1.Size = New System.Drawing.Size(89, 21)
        Me.txtmarj1.TabIndex = 0
        Me.txtmarj1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtmarj1.Visible = False
        '
        'Txtmarj2
        '
        Me.Txtmarj2.AcceptsReturn = True
        Me.Txtmarj2.BackColor = System.Drawing.SystemColors.Window
        Me.Txtmarj2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtmarj2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtmarj2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtmarj2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtmarj2.Location = New System.Drawing.Point(230, 182)
        Me.Txtmarj2.MaxLength = 13
        Me.Txtmarj2.Name = "Txtmarj2"
        Me.Txtmarj2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtmarj2.Size = New System.Drawing.Size(89, 21)
        Me.Txtmarj2.TabIndex = 2
        Me.Txtmarj2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmarj2.Visible = False
        '
        'txtmarj3
        '
        Me.txtmarj3.AcceptsReturn = True
        Me.txtmarj3.BackColor = System.Drawing.SystemColors.Window
        Me.txtmarj3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmarj3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtmarj3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtmarj3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtmarj3.Location = New System.Drawing.Point(231, 188)
        Me.txtmarj3.MaxLength = 13
        Me.txtmarj3.Name = "txtmarj3"
        Me.txtmarj3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtmarj3.Size = New System.Drawing.Size(89, 21)
        Me.txtmarj3.TabIndex = 4
        Me.txtmarj3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtmarj3.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(246, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(24, 14)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "ريال"
        Me.Label16.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(390, 111)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(43, 14)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "ميانگين"
        Me.Label14.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(382, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(47, 14)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "نرخ ثابت"
        Me.Label9.Visible = False
        '
        'AvgFee
        '
        Me.AvgFee.AcceptsReturn = True
        Me.AvgFee.BackColor = System.Drawing.SystemColors.Window
        Me.AvgFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AvgFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AvgFee.Enabled = False
        Me.AvgFee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AvgFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AvgFee.Location = New System.Drawing.Point(286, 104)
        Me.AvgFee.MaxLength = 13
        Me.AvgFee.Name = "AvgFee"
        Me.AvgFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AvgFee.Size = New System.Drawing.Size(89, 21)
        Me.AvgFee.TabIndex = 10
        Me.AvgFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AvgFee.Visible = False
        '
        'StandardFee
        '
        Me.StandardFee.AcceptsReturn = True
        Me.StandardFee.BackColor = System.Drawing.SystemColors.Window
        Me.StandardFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StandardFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.StandardFee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StandardFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.StandardFee.Location = New System.Drawing.Point(286, 72)
        Me.StandardFee.MaxLength = 13
        Me.StandardFee.Name = "StandardFee"
        Me.StandardFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StandardFee.Size = New System.Drawing.Size(89, 21)
        Me.StandardFee.TabIndex = 9
        Me.StandardFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StandardFee.Visible = False
        '
        'TabSpec
        '
        Me.TabSpec.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabSpec.Controls.Add(Me._dcmSpec_15)
        Me.TabSpec.Controls.Add(Me._dcmSpec_14)
        Me.TabSpec.Controls.Add(Me._dcmSpec_13)
        Me.TabSpec.Controls.Add(Me._dcmSpec_12)
        Me.TabSpec.Controls.Add(Me._dcmSpec_11)
        Me.TabSpec.Controls.Add(Me._dcmSpec_10)
        Me.TabSpec.Controls.Add(Me._dcmSpec_9)
        Me.TabSpec.Controls.Add(Me._dcmSpec_8)
        Me.TabSpec.Controls.Add(Me._dcmSpec_7)
        Me.TabSpec.Controls.Add(Me._dcmSpec_6)
        Me.TabSpec.Controls.Add(Me._dcmSpec_5)
        Me.TabSpec.Controls.Add(Me._dcmSpec_4)
        Me.TabSpec.Controls.Add(Me._dcmSpec_3)
        Me.TabSpec.Controls.Add(Me._dcmSpec_2)
        Me.TabSpec.Controls.Add(Me._dcmSpec_1)
        Me.TabSpec.Controls.Add(Me._SpecDesc_1)
        Me.TabSpec.Controls.Add(Me._SpecDesc_2)
        Me.TabSpec.Controls.Add(Me._SpecDesc_3)
        Me.TabSpec.Controls.Add(Me._SpecDesc_4)
        Me.TabSpec.Controls.Add(Me._SpecDesc_5)
        Me.TabSpec.Controls.Add(Me._SpecDesc_6)
        Me.TabSpec.Controls.Add(Me._SpecDesc_7)
        Me.TabSpec.Controls.Add(Me._SpecDesc_8)
        Me.TabSpec.Controls.Add(Me._SpecDesc_9)
        Me.TabSpec.Controls.Add(Me._SpecDesc_10)
        Me.TabSpec.Controls.Add(Me._SpecDesc_11)
        Me.TabSpec.Controls.Add(Me._SpecDesc_12)
        Me.TabSpec.Controls.Add(Me._SpecDesc_13)
        Me.TabSpec.Controls.Add(Me._SpecDesc_14)
        Me.TabSpec.Controls.Add(Me._SpecDesc_15)
        Me.TabSpec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabSpec.Location = New System.Drawing.Point(22, 4)
        Me.TabSpec.Name = "TabSpec"
        Me.TabSpec.Size = New System.Drawing.Size(612, 349)
        Me.TabSpec.TabIndex = 1
        Me.TabSpec.Text = "ويژگيها"
        '
        '_dcmSpec_15
        '
        Me._dcmSpec_15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_15.FormattingEnabled = True
        Me._dcmSpec_15.Location = New System.Drawing.Point(319, 212)
        Me._dcmSpec_15.Name = "_dcmSpec_15"
        Me._dcmSpec_15.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_15.TabIndex = 110
        '
        '_dcmSpec_14
        '
        Me._dcmSpec_14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_14.FormattingEnabled = True
        Me._dcmSpec_14.Location = New System.Drawing.Point(24, 185)
        Me._dcmSpec_14.Name = "_dcmSpec_14"
        Me._dcmSpec_14.Size = New System.Drawing.Size(168, 21)
        Me._dcmSpec_14.TabIndex = 109
        '
        '_dcmSpec_13
        '
        Me._dcmSpec_13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_13.FormattingEnabled = True
        Me._dcmSpec_13.Location = New System.Drawing.Point(319, 185)
        Me._dcmSpec_13.Name = "_dcmSpec_13"
        Me._dcmSpec_13.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_13.TabIndex = 108
        '
        '_dcmSpec_12
        '
        Me._dcmSpec_12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_12.FormattingEnabled = True
        Me._dcmSpec_12.Location = New System.Drawing.Point(24, 158)
        Me._dcmSpec_12.Name = "_dcmSpec_12"
        Me._dcmSpec_12.Size = New System.Drawing.Size(168, 21)
        Me._dcmSpec_12.TabIndex = 107
        '
        '_dcmSpec_11
        '
        Me._dcmSpec_11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_11.FormattingEnabled = True
        Me._dcmSpec_11.Location = New System.Drawing.Point(319, 158)
        Me._dcmSpec_11.Name = "_dcmSpec_11"
        Me._dcmSpec_11.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_11.TabIndex = 106
        '
        '_dcmSpec_10
        '
        Me._dcmSpec_10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_10.FormattingEnabled = True
        Me._dcmSpec_10.Location = New System.Drawing.Point(24, 131)
        Me._dcmSpec_10.Name = "_dcmSpec_10"
        Me._dcmSpec_10.Size = New System.Drawing.Size(168, 21)
        Me._dcmSpec_10.TabIndex = 105
        '
        '_dcmSpec_9
        '
        Me._dcmSpec_9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_9.FormattingEnabled = True
        Me._dcmSpec_9.Location = New System.Drawing.Point(319, 131)
        Me._dcmSpec_9.Name = "_dcmSpec_9"
        Me._dcmSpec_9.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_9.TabIndex = 104
        '
        '_dcmSpec_8
        '
        Me._dcmSpec_8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_8.FormattingEnabled = True
        Me._dcmSpec_8.Location = New System.Drawing.Point(24, 104)
        Me._dcmSpec_8.Name = "_dcmSpec_8"
        Me._dcmSpec_8.Size = New System.Drawing.Size(168, 21)
        Me._dcmSpec_8.TabIndex = 103
        '
        '_dcmSpec_7
        '
        Me._dcmSpec_7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_7.FormattingEnabled = True
        Me._dcmSpec_7.Location = New System.Drawing.Point(319, 104)
        Me._dcmSpec_7.Name = "_dcmSpec_7"
        Me._dcmSpec_7.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_7.TabIndex = 102
        '
        '_dcmSpec_6
        '
        Me._dcmSpec_6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_6.FormattingEnabled = True
        Me._dcmSpec_6.Location = New System.Drawing.Point(24, 77)
        Me._dcmSpec_6.Name = "_dcmSpec_6"
        Me._dcmSpec_6.Size = New System.Drawing.Size(168, 21)
        Me._dcmSpec_6.TabIndex = 101
        '
        '_dcmSpec_5
        '
        Me._dcmSpec_5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_5.FormattingEnabled = True
        Me._dcmSpec_5.Location = New System.Drawing.Point(319, 77)
        Me._dcmSpec_5.Name = "_dcmSpec_5"
        Me._dcmSpec_5.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_5.TabIndex = 100
        '
        '_dcmSpec_4
        '
        Me._dcmSpec_4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_4.FormattingEnabled = True
        Me._dcmSpec_4.Location = New System.Drawing.Point(319, 266)
        Me._dcmSpec_4.Name = "_dcmSpec_4"
        Me._dcmSpec_4.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_4.TabIndex = 99
        '
        '_dcmSpec_3
        '
        Me._dcmSpec_3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_3.FormattingEnabled = True
        Me._dcmSpec_3.Location = New System.Drawing.Point(319, 239)
        Me._dcmSpec_3.Name = "_dcmSpec_3"
        Me._dcmSpec_3.Size = New System.Drawing.Size(141, 21)
        Me._dcmSpec_3.TabIndex = 98
        '
        '_dcmSpec_2
        '
        Me._dcmSpec_2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_2.FormattingEnabled = True
        Me._dcmSpec_2.Location = New System.Drawing.Point(24, 50)
        Me._dcmSpec_2.Name = "_dcmSpec_2"
        Me._dcmSpec_2.Size = New System.Drawing.Size(436, 21)
        Me._dcmSpec_2.TabIndex = 23
        '
        '_dcmSpec_1
        '
        Me._dcmSpec_1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmSpec_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmSpec_1.FormattingEnabled = True
        Me._dcmSpec_1.Location = New System.Drawing.Point(24, 23)
        Me._dcmSpec_1.Name = "_dcmSpec_1"
        Me._dcmSpec_1.Size = New System.Drawing.Size(436, 21)
        Me._dcmSpec_1.TabIndex = 22
        '
        '_SpecDesc_1
        '
        Me._SpecDesc_1.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_1, CType(1, Short))
        Me._SpecDesc_1.Location = New System.Drawing.Point(477, 26)
        Me._SpecDesc_1.Name = "_SpecDesc_1"
        Me._SpecDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_1.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_1.TabIndex = 66
        Me._SpecDesc_1.Text = "SpecDesc1"
        '
        '_SpecDesc_2
        '
        Me._SpecDesc_2.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_2, CType(2, Short))
        Me._SpecDesc_2.Location = New System.Drawing.Point(477, 53)
        Me._SpecDesc_2.Name = "_SpecDesc_2"
        Me._SpecDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_2.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_2.TabIndex = 67
        Me._SpecDesc_2.Text = "SpecDesc2"
        '
        '_SpecDesc_3
        '
        Me._SpecDesc_3.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_3, CType(3, Short))
        Me._SpecDesc_3.Location = New System.Drawing.Point(477, 242)
        Me._SpecDesc_3.Name = "_SpecDesc_3"
        Me._SpecDesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_3.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_3.TabIndex = 68
        Me._SpecDesc_3.Text = "SpecDesc3"
        '
        '_SpecDesc_4
        '
        Me._SpecDesc_4.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_4, CType(4, Short))
        Me._SpecDesc_4.Location = New System.Drawing.Point(477, 269)
        Me._SpecDesc_4.Name = "_SpecDesc_4"
        Me._SpecDesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_4.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_4.TabIndex = 69
        Me._SpecDesc_4.Text = "SpecDesc4"
        '
        '_SpecDesc_5
        '
        Me._SpecDesc_5.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_5, CType(5, Short))
        Me._SpecDesc_5.Location = New System.Drawing.Point(477, 80)
        Me._SpecDesc_5.Name = "_SpecDesc_5"
        Me._SpecDesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_5.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_5.TabIndex = 70
        Me._SpecDesc_5.Text = "SpecDesc5"
        '
        '_SpecDesc_6
        '
        Me._SpecDesc_6.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_6, CType(6, Short))
        Me._SpecDesc_6.Location = New System.Drawing.Point(209, 80)
        Me._SpecDesc_6.Name = "_SpecDesc_6"
        Me._SpecDesc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_6.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_6.TabIndex = 71
        Me._SpecDesc_6.Text = "SpecDesc6"
        '
        '_SpecDesc_7
        '
        Me._SpecDesc_7.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_7, CType(7, Short))
        Me._SpecDesc_7.Location = New System.Drawing.Point(477, 107)
        Me._SpecDesc_7.Name = "_SpecDesc_7"
        Me._SpecDesc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_7.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_7.TabIndex = 72
        Me._SpecDesc_7.Text = "SpecDesc7"
        '
        '_SpecDesc_8
        '
        Me._SpecDesc_8.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_8, CType(8, Short))
        Me._SpecDesc_8.Location = New System.Drawing.Point(208, 107)
        Me._SpecDesc_8.Name = "_SpecDesc_8"
        Me._SpecDesc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_8.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_8.TabIndex = 73
        Me._SpecDesc_8.Text = "SpecDesc8"
        '
        '_SpecDesc_9
        '
        Me._SpecDesc_9.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_9, CType(9, Short))
        Me._SpecDesc_9.Location = New System.Drawing.Point(477, 134)
        Me._SpecDesc_9.Name = "_SpecDesc_9"
        Me._SpecDesc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_9.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_9.TabIndex = 74
        Me._SpecDesc_9.Text = "SpecDesc9"
        '
        '_SpecDesc_10
        '
        Me._SpecDesc_10.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_10, CType(10, Short))
        Me._SpecDesc_10.Location = New System.Drawing.Point(207, 134)
        Me._SpecDesc_10.Name = "_SpecDesc_10"
        Me._SpecDesc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_10.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_10.TabIndex = 75
        Me._SpecDesc_10.Text = "SpecDesc10"
        '
        '_SpecDesc_11
        '
        Me._SpecDesc_11.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_11, CType(11, Short))
        Me._SpecDesc_11.Location = New System.Drawing.Point(477, 161)
        Me._SpecDesc_11.Name = "_SpecDesc_11"
        Me._SpecDesc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_11.Size = New System.Drawing.Size(97, 21)
        Me._SpecDesc_11.TabIndex = 76
        Me._SpecDesc_11.Text = "SpecDesc11"
        '
        '_SpecDesc_12
        '
        Me._SpecDesc_12.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_12, CType(12, Short))
        Me._SpecDesc_12.Location = New System.Drawing.Point(207, 161)
        Me._SpecDesc_12.Name = "_SpecDesc_12"
        Me._SpecDesc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_12.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_12.TabIndex = 77
        Me._SpecDesc_12.Text = "SpecDesc12"
        '
        '_SpecDesc_13
        '
        Me._SpecDesc_13.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_13, CType(13, Short))
        Me._SpecDesc_13.Location = New System.Drawing.Point(477, 188)
        Me._SpecDesc_13.Name = "_SpecDesc_13"
        Me._SpecDesc_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_13.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_13.TabIndex = 78
        Me._SpecDesc_13.Text = "SpecDesc13"
        '
        '_SpecDesc_14
        '
        Me._SpecDesc_14.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_14, CType(14, Short))
        Me._SpecDesc_14.Location = New System.Drawing.Point(208, 188)
        Me._SpecDesc_14.Name = "_SpecDesc_14"
        Me._SpecDesc_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_14.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_14.TabIndex = 79
        Me._SpecDesc_14.Text = "SpecDesc14"
        '
        '_SpecDesc_15
        '
        Me._SpecDesc_15.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_15, CType(15, Short))
        Me._SpecDesc_15.Location = New System.Drawing.Point(477, 215)
        Me._SpecDesc_15.Name = "_SpecDesc_15"
        Me._SpecDesc_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_15.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_15.TabIndex = 83
        Me._SpecDesc_15.Text = "SpecDesc15"
        '
        'TabOther
        '
        Me.TabOther.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabOther.Controls.Add(Me.OtherN1C)
        Me.TabOther.Controls.Add(Me.OtherN2C)
        Me.TabOther.Controls.Add(Me.OtherD1C)
        Me.TabOther.Controls.Add(Me._OtherTC_1)
        Me.TabOther.Controls.Add(Me._OtherTC_2)
        Me.TabOther.Controls.Add(Me._OtherTC_3)
        Me.TabOther.Controls.Add(Me._OtherTC_4)
        Me.TabOther.Controls.Add(Me._OtherTC_5)
        Me.TabOther.Controls.Add(Me._OtherTC_6)
        Me.TabOther.Controls.Add(Me._OtherTC_7)
        Me.TabOther.Controls.Add(Me._OtherTC_8)
        Me.TabOther.Controls.Add(Me.OtherD1)
        Me.TabOther.Controls.Add(Me._OtherT_2)
        Me.TabOther.Controls.Add(Me._OtherT_3)
        Me.TabOther.Controls.Add(Me._OtherT_4)
        Me.TabOther.Controls.Add(Me._OtherT_5)
        Me.TabOther.Controls.Add(Me._OtherT_6)
        Me.TabOther.Controls.Add(Me._OtherT_7)
        Me.TabOther.Controls.Add(Me._OtherT_8)
        Me.TabOther.Controls.Add(Me.OtherN1)
        Me.TabOther.Controls.Add(Me.OtherN2)
        Me.TabOther.Controls.Add(Me._OtherT_1)
        Me.TabOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabOther.Location = New System.Drawing.Point(22, 4)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(612, 349)
        Me.TabOther.TabIndex = 0
        Me.TabOther.Text = "ساير"
        '
        'OtherN1C
        '
        Me.OtherN1C.BackColor = System.Drawing.Color.Transparent
        Me.OtherN1C.Cursor = System.Windows.Forms.Cursors.Default
        Me.OtherN1C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OtherN1C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherN1C.Location = New System.Drawing.Point(428, 22)
        Me.OtherN1C.Name = "OtherN1C"
        Me.OtherN1C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtherN1C.Size = New System.Drawing.Size(167, 18)
        Me.OtherN1C.TabIndex = 106
        Me.OtherN1C.Text = "OtherN1C"
        '
        'OtherN2C
        '
        Me.OtherN2C.BackColor = System.Drawing.Color.Transparent
        Me.OtherN2C.Cursor = System.Windows.Forms.Cursors.Default
        Me.OtherN2C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OtherN2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherN2C.Location = New System.Drawing.Point(427, 47)
        Me.OtherN2C.Name = "OtherN2C"
        Me.OtherN2C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtherN2C.Size = New System.Drawing.Size(167, 18)
        Me.OtherN2C.TabIndex = 107
        Me.OtherN2C.Text = "OtherN2C"
        '
        'OtherD1C
        '
        Me.OtherD1C.BackColor = System.Drawing.Color.Transparent
        Me.OtherD1C.Cursor = System.Windows.Forms.Cursors.Default
        Me.OtherD1C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OtherD1C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherD1C.Location = New System.Drawing.Point(427, 73)
        Me.OtherD1C.Name = "OtherD1C"
        Me.OtherD1C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtherD1C.Size = New System.Drawing.Size(167, 19)
        Me.OtherD1C.TabIndex = 108
        Me.OtherD1C.Text = "OtherD1C"
        '
        '_OtherTC_1
        '
        Me._OtherTC_1.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_1, CType(1, Short))
        Me._OtherTC_1.Location = New System.Drawing.Point(427, 99)
        Me._OtherTC_1.Name = "_OtherTC_1"
        Me._OtherTC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_1.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_1.TabIndex = 109
        Me._OtherTC_1.Text = "OtherT1C"
        '
        '_OtherTC_2
        '
        Me._OtherTC_2.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_2, CType(2, Short))
        Me._OtherTC_2.Location = New System.Drawing.Point(427, 126)
        Me._OtherTC_2.Name = "_OtherTC_2"
        Me._OtherTC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_2.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_2.TabIndex = 110
        Me._OtherTC_2.Text = "OtherT2C"
        '
        '_OtherTC_3
        '
        Me._OtherTC_3.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_3, CType(3, Short))
        Me._OtherTC_3.Location = New System.Drawing.Point(427, 153)
        Me._OtherTC_3.Name = "_OtherTC_3"
        Me._OtherTC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_3.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_3.TabIndex = 111
        Me._OtherTC_3.Text = "Othert"
        '
        '_OtherTC_4
        '
        Me._OtherTC_4.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_4, CType(4, Short))
        Me._OtherTC_4.Location = New System.Drawing.Point(427, 180)
        Me._OtherTC_4.Name = "_OtherTC_4"
        Me._OtherTC_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_4.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_4.TabIndex = 112
        Me._OtherTC_4.Text = "Othert"
        '
        '_OtherTC_5
        '
        Me._OtherTC_5.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_5, CType(5, Short))
        Me._OtherTC_5.Location = New System.Drawing.Point(429, 207)
        Me._OtherTC_5.Name = "_OtherTC_5"
        Me._OtherTC_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_5.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_5.TabIndex = 113
        Me._OtherTC_5.Text = "Othert"
        '
        '_OtherTC_6
        '
        Me._OtherTC_6.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_6, CType(6, Short))
        Me._OtherTC_6.Location = New System.Drawing.Point(427, 234)
        Me._OtherTC_6.Name = "_OtherTC_6"
        Me._OtherTC_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_6.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_6.TabIndex = 114
        Me._OtherTC_6.Text = "Othert"
        '
        '_OtherTC_7
        '
        Me._OtherTC_7.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_7, CType(7, Short))
        Me._OtherTC_7.Location = New System.Drawing.Point(428, 261)
        Me._OtherTC_7.Name = "_OtherTC_7"
        Me._OtherTC_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_7.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_7.TabIndex = 115
        Me._OtherTC_7.Text = "Othert"
        '
        '_OtherTC_8
        '
        Me._OtherTC_8.BackColor = System.Drawing.Color.Transparent
        Me._OtherTC_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._OtherTC_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherTC_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherTC.SetIndex(Me._OtherTC_8, CType(8, Short))
        Me._OtherTC_8.Location = New System.Drawing.Point(427, 288)
        Me._OtherTC_8.Name = "_OtherTC_8"
        Me._OtherTC_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OtherTC_8.Size = New System.Drawing.Size(167, 19)
        Me._OtherTC_8.TabIndex = 116
        Me._OtherTC_8.Text = "Othert"
        '
        'OtherD1
        '
        Me.OtherD1.AllowPromptAsInput = False
        Me.OtherD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OtherD1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OtherD1.Location = New System.Drawing.Point(313, 71)
        Me.OtherD1.Mask = "####/##/##"
        Me.OtherD1.Name = "OtherD1"
        Me.OtherD1.Size = New System.Drawing.Size(109, 21)
        Me.OtherD1.TabIndex = 37
        Me.OtherD1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        '_OtherT_2
        '
        Me._OtherT_2.AcceptsReturn = True
        Me._OtherT_2.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_2, CType(2, Short))
        Me._OtherT_2.Location = New System.Drawing.Point(37, 124)
        Me._OtherT_2.MaxLength = 0
        Me._OtherT_2.Name = "_OtherT_2"
        Me._OtherT_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_2.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_2.TabIndex = 39
        Me._OtherT_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_OtherT_3
        '
        Me._OtherT_3.AcceptsReturn = True
        Me._OtherT_3.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_3, CType(3, Short))
        Me._OtherT_3.Location = New System.Drawing.Point(37, 151)
        Me._OtherT_3.MaxLength = 0
        Me._OtherT_3.Name = "_OtherT_3"
        Me._OtherT_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_3.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_3.TabIndex = 40
        Me._OtherT_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_OtherT_4
        '
        Me._OtherT_4.AcceptsReturn = True
        Me._OtherT_4.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_4, CType(4, Short))
        Me._OtherT_4.Location = New System.Drawing.Point(37, 178)
        Me._OtherT_4.MaxLength = 0
        Me._OtherT_4.Name = "_OtherT_4"
        Me._OtherT_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_4.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_4.TabIndex = 41
        Me._OtherT_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_OtherT_5
        '
        Me._OtherT_5.AcceptsReturn = True
        Me._OtherT_5.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_5, CType(5, Short))
        Me._OtherT_5.Location = New System.Drawing.Point(37, 205)
        Me._OtherT_5.MaxLength = 0
        Me._OtherT_5.Name = "_OtherT_5"
        Me._OtherT_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_5.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_5.TabIndex = 42
        Me._OtherT_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_OtherT_6
        '
        Me._OtherT_6.AcceptsReturn = True
        Me._OtherT_6.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_6, CType(6, Short))
        Me._OtherT_6.Location = New System.Drawing.Point(37, 232)
        Me._OtherT_6.MaxLength = 0
        Me._OtherT_6.Name = "_OtherT_6"
        Me._OtherT_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_6.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_6.TabIndex = 43
        Me._OtherT_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_OtherT_7
        '
        Me._OtherT_7.AcceptsReturn = True
        Me._OtherT_7.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_7, CType(7, Short))
        Me._OtherT_7.Location = New System.Drawing.Point(37, 259)
        Me._OtherT_7.MaxLength = 0
        Me._OtherT_7.Name = "_OtherT_7"
        Me._OtherT_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_7.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_7.TabIndex = 44
        Me._OtherT_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_OtherT_8
        '
        Me._OtherT_8.AcceptsReturn = True
        Me._OtherT_8.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_8, CType(8, Short))
        Me._OtherT_8.Location = New System.Drawing.Point(37, 286)
        Me._OtherT_8.MaxLength = 0
        Me._OtherT_8.Name = "_OtherT_8"
        Me._OtherT_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_8.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_8.TabIndex = 45
        Me._OtherT_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OtherN1
        '
        Me.OtherN1.AcceptsReturn = True
        Me.OtherN1.BackColor = System.Drawing.SystemColors.Window
        Me.OtherN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OtherN1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OtherN1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OtherN1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherN1.Location = New System.Drawing.Point(37, 20)
        Me.OtherN1.MaxLength = 13
        Me.OtherN1.Name = "OtherN1"
        Me.OtherN1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtherN1.Size = New System.Drawing.Size(385, 20)
        Me.OtherN1.TabIndex = 35
        '
        'OtherN2
        '
        Me.OtherN2.AcceptsReturn = True
        Me.OtherN2.BackColor = System.Drawing.SystemColors.Window
        Me.OtherN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OtherN2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OtherN2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OtherN2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherN2.Location = New System.Drawing.Point(37, 45)
        Me.OtherN2.MaxLength = 13
        Me.OtherN2.Name = "OtherN2"
        Me.OtherN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtherN2.Size = New System.Drawing.Size(385, 20)
        Me.OtherN2.TabIndex = 36
        '
        '_OtherT_1
        '
        Me._OtherT_1.AcceptsReturn = True
        Me._OtherT_1.BackColor = System.Drawing.SystemColors.Window
        Me._OtherT_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._OtherT_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._OtherT_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._OtherT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OtherT.SetIndex(Me._OtherT_1, CType(1, Short))
        Me._OtherT_1.Location = New System.Drawing.Point(37, 97)
        Me._OtherT_1.MaxLength = 0
        Me._OtherT_1.Name = "_OtherT_1"
        Me._OtherT_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._OtherT_1.Size = New System.Drawing.Size(385, 21)
        Me._OtherT_1.TabIndex = 38
        Me._OtherT_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame4
        '
        Me.Frame4.Appearance.BackColor = System.Drawing.Color.Tan
        Me.Frame4.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Appearance.Options.UseBackColor = True
        Me.Frame4.Appearance.Options.UseForeColor = True
        Me.Frame4.Controls.Add(Me.CheckBox1)
        Me.Frame4.Controls.Add(Me.LabelList)
        Me.Frame4.Controls.Add(Me.CmdNewGoodCode)
        Me.Frame4.Controls.Add(Me.cmdRefresh)
        Me.Frame4.Controls.Add(Me.Command1)
        Me.Frame4.Controls.Add(Me.cmdSave)
        Me.Frame4.Controls.Add(Me.cmdIns)
        Me.Frame4.Controls.Add(Me.cmdDel)
        Me.Frame4.Controls.Add(Me.cmdExit)
        Me.Frame4.Location = New System.Drawing.Point(10, 437)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.ShowCaption = False
        Me.Frame4.Size = New System.Drawing.Size(631, 50)
        Me.Frame4.TabIndex = 2
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(609, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(17, 17)
        Me.CheckBox1.TabIndex = 130
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'LabelList
        '
        Me.LabelList.BackColor = System.Drawing.Color.Transparent
        Me.LabelList.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LabelList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelList.Location = New System.Drawing.Point(531, 17)
        Me.LabelList.Name = "LabelList"
        Me.LabelList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelList.Size = New System.Drawing.Size(96, 26)
        Me.LabelList.TabIndex = 131
        Me.LabelList.Text = "نمایش لیستی"
        Me.LabelList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(266, 16)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(70, 29)
        Me.Command1.TabIndex = 24
        Me.Command1.Text = "جديد"
        Me.Command1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(457, 16)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(70, 29)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
        Me.cmdIns.Location = New System.Drawing.Point(355, 16)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(70, 29)
        Me.cmdIns.TabIndex = 23
        Me.cmdIns.Text = "بازيابي"
        Me.cmdIns.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(174, 16)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(70, 29)
        Me.cmdDel.TabIndex = 25
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(81, 16)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(70, 29)
        Me.cmdExit.TabIndex = 26
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Frame3.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Appearance.Options.UseBackColor = True
        Me.Frame3.Appearance.Options.UseForeColor = True
        Me.Frame3.Controls.Add(Me.GoodName)
        Me.Frame3.Controls.Add(Me.cmbCatCode)
        Me.Frame3.Controls.Add(Me.chkBound)
        Me.Frame3.Controls.Add(Me.GoodCode)
        Me.Frame3.Controls.Add(Me.CatCode)
        Me.Frame3.Controls.Add(Me.GrpName)
        Me.Frame3.Controls.Add(Me.GrpCode)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Location = New System.Drawing.Point(3, 3)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.ShowCaption = False
        Me.Frame3.Size = New System.Drawing.Size(638, 65)
        Me.Frame3.TabIndex = 0
        '
        'GoodName
        '
        Me.GoodName.AcceptsReturn = True
        Me.GoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodName.Location = New System.Drawing.Point(22, 35)
        Me.GoodName.Name = "GoodName"
        Me.GoodName.Size = New System.Drawing.Size(298, 21)
        Me.GoodName.TabIndex = 4
        '
        'cmbCatCode
        '
        Me.cmbCatCode.DataSource = Me.adcGoodCat
        Me.cmbCatCode.DisplayMember = "CatCode"
        Me.cmbCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbCatCode.FormattingEnabled = True
        Me.cmbCatCode.Location = New System.Drawing.Point(384, 10)
        Me.cmbCatCode.Name = "cmbCatCode"
        Me.cmbCatCode.Size = New System.Drawing.Size(147, 21)
        Me.cmbCatCode.TabIndex = 125
        Me.cmbCatCode.ValueMember = "CatCode"
        '
        'chkBound
        '
        Me.chkBound.BackColor = System.Drawing.Color.Transparent
        Me.chkBound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBound.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkBound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBound.Location = New System.Drawing.Point(11, 8)
        Me.chkBound.Name = "chkBound"
        Me.chkBound.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBound.Size = New System.Drawing.Size(92, 25)
        Me.chkBound.TabIndex = 5
        Me.chkBound.Text = "نمايش پيوسته"
        Me.chkBound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBound.UseVisualStyleBackColor = False
        '
        'GoodCode
        '
        Me.GoodCode.AcceptsReturn = True
        Me.GoodCode.AcceptsTab = True
        Me.GoodCode.AutoCompleteDisplayMember = "GoodCode"
        Me.GoodCode.AutoCompleteValueMember = "GoodCode"
        Me.GoodCode.AutoScroll = True
        Me.GoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.GoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodCode.Delimiter = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodCode.ForeColor = System.Drawing.Color.Black
        Me.GoodCode.Location = New System.Drawing.Point(384, 35)
        Me.GoodCode.MaxLength = 20
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodCode.Size = New System.Drawing.Size(190, 21)
        Me.GoodCode.TabIndex = 3
        '
        'CatCode
        '
        Me.CatCode.AcceptsReturn = True
        Me.CatCode.BackColor = System.Drawing.SystemColors.Window
        Me.CatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CatCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CatCode.Enabled = False
        Me.CatCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CatCode.ForeColor = System.Drawing.Color.Black
        Me.CatCode.Location = New System.Drawing.Point(537, 11)
        Me.CatCode.MaxLength = 4
        Me.CatCode.Name = "CatCode"
        Me.CatCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CatCode.Size = New System.Drawing.Size(41, 20)
        Me.CatCode.TabIndex = 1
        '
        'GrpName
        '
        Me.GrpName.AcceptsReturn = True
        Me.GrpName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrpName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GrpName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpName.ForeColor = System.Drawing.Color.Black
        Me.GrpName.Location = New System.Drawing.Point(108, 9)
        Me.GrpName.MaxLength = 30
        Me.GrpName.Name = "GrpName"
        Me.GrpName.ReadOnly = True
        Me.GrpName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpName.Size = New System.Drawing.Size(157, 21)
        Me.GrpName.TabIndex = 4
        Me.GrpName.TabStop = False
        Me.GrpName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrpCode
        '
        Me.GrpCode.AcceptsReturn = True
        Me.GrpCode.BackColor = System.Drawing.SystemColors.Window
        Me.GrpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrpCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GrpCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GrpCode.Location = New System.Drawing.Point(271, 10)
        Me.GrpCode.MaxLength = 13
        Me.GrpCode.Name = "GrpCode"
        Me.GrpCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpCode.Size = New System.Drawing.Size(49, 20)
        Me.GrpCode.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(584, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "طبقه "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(580, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "كد كالا"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(330, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 17)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "شرح كالا "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(323, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 121
        Me.Label23.Text = "گروه "
        '
        'adcGood
        '
        Me.adcGood.AddNewItem = Nothing
        Me.adcGood.AutoSize = False
        Me.adcGood.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.adcGood.BindingSource = Me.adcGoodBNDSource
        Me.adcGood.CountItem = Me.BindingNavigatorCountItem
        Me.adcGood.CountItemFormat = "از {0}"
        Me.adcGood.DeleteItem = Nothing
        Me.adcGood.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.adcGood.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.adcGood.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcGood.Location = New System.Drawing.Point(0, 500)
        Me.adcGood.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcGood.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcGood.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcGood.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcGood.Name = "adcGood"
        Me.adcGood.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcGood.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.adcGood.Size = New System.Drawing.Size(1508, 26)
        Me.adcGood.TabIndex = 121
        Me.adcGood.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 23)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(32, 23)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(32, 23)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 26)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(32, 23)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(32, 23)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitMain.IsSplitterFixed = True
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitList)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.Frame3)
        Me.SplitMain.Panel2.Controls.Add(Me.SSTab1)
        Me.SplitMain.Panel2.Controls.Add(Me.Frame4)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1508, 500)
        Me.SplitMain.SplitterDistance = 827
        Me.SplitMain.TabIndex = 122
        '
        'SplitList
        '
        Me.SplitList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitList.Location = New System.Drawing.Point(0, 0)
        Me.SplitList.Name = "SplitList"
        Me.SplitList.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitList.Panel1
        '
        Me.SplitList.Panel1.Controls.Add(Me.GridGood)
        Me.SplitList.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitList.Panel2
        '
        Me.SplitList.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitList.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitList.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitList.Size = New System.Drawing.Size(827, 500)
        Me.SplitList.SplitterDistance = 430
        Me.SplitList.TabIndex = 1
        '
        'GridGood
        '
        Me.GridGood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGood.EmbeddedNavigator.Buttons.Append.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.CancelEdit.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.Edit.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.EndEdit.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.GridGood.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GridGood.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.GridGood.Location = New System.Drawing.Point(0, 0)
        Me.GridGood.MainView = Me.VGood
        Me.GridGood.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GridGood.Name = "GridGood"
        Me.GridGood.Size = New System.Drawing.Size(827, 430)
        Me.GridGood.TabIndex = 1
        Me.GridGood.UseEmbeddedNavigator = True
        Me.GridGood.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.VGood})
        '
        'VGood
        '
        Me.VGood.GridControl = Me.GridGood
        Me.VGood.Name = "VGood"
        Me.VGood.OptionsBehavior.Editable = False
        Me.VGood.OptionsFind.AlwaysVisible = True
        Me.VGood.OptionsView.ShowGroupPanel = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmdExportExcel)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.GroupBox4.Size = New System.Drawing.Size(313, 47)
        Me.GroupBox4.TabIndex = 137
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "نمایش"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.CmdListSave)
        Me.GroupBox3.Controls.Add(Me.CmdLoadExcel)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.ChkGoodCodeSys)
        Me.GroupBox3.Controls.Add(Me.ChkHeader)
        Me.GroupBox3.Location = New System.Drawing.Point(369, 1)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.GroupBox3.Size = New System.Drawing.Size(465, 52)
        Me.GroupBox3.TabIndex = 136
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تنظیمات بارگذاری"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(249, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(99, 16)
        Me.Label47.TabIndex = 134
        Me.Label47.Text = "اختصاص کد سیستمی"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdListSave
        '
        Me.CmdListSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdListSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdListSave.Enabled = False
        Me.CmdListSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdListSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdListSave.Image = CType(resources.GetObject("CmdListSave.Image"), System.Drawing.Image)
        Me.CmdListSave.Location = New System.Drawing.Point(34, 18)
        Me.CmdListSave.Name = "CmdListSave"
        Me.CmdListSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdListSave.Size = New System.Drawing.Size(70, 29)
        Me.CmdListSave.TabIndex = 23
        Me.CmdListSave.Text = "ثبت "
        Me.CmdListSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdListSave.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(193, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(156, 20)
        Me.Label40.TabIndex = 132
        Me.Label40.Text = "سطر اول اکسل نام ستون ها"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkGoodCodeSys
        '
        Me.ChkGoodCodeSys.BackColor = System.Drawing.SystemColors.Control
        Me.ChkGoodCodeSys.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGoodCodeSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkGoodCodeSys.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkGoodCodeSys.Location = New System.Drawing.Point(355, 32)
        Me.ChkGoodCodeSys.Name = "ChkGoodCodeSys"
        Me.ChkGoodCodeSys.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGoodCodeSys.Size = New System.Drawing.Size(17, 17)
        Me.ChkGoodCodeSys.TabIndex = 135
        Me.ChkGoodCodeSys.UseVisualStyleBackColor = False
        '
        'ChkHeader
        '
        Me.ChkHeader.BackColor = System.Drawing.SystemColors.Control
        Me.ChkHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkHeader.Checked = True
        Me.ChkHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkHeader.Location = New System.Drawing.Point(355, 11)
        Me.ChkHeader.Name = "ChkHeader"
        Me.ChkHeader.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkHeader.Size = New System.Drawing.Size(17, 17)
        Me.ChkHeader.TabIndex = 133
        Me.ChkHeader.UseVisualStyleBackColor = False
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "*.XlSX"
        Me.OpenFileDialogExcel.Filter = "Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل 2007 "
        '
        'frmGood
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1508, 526)
        Me.Controls.Add(Me.SplitMain)
        Me.Controls.Add(Me.adcGood)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(223, 163)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGood"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفي كالا "
        Me.SSTab1.ResumeLayout(False)
        Me.TabGood.ResumeLayout(False)
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabFee.ResumeLayout(False)
        Me.TabFee.PerformLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GoodImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSpec.ResumeLayout(False)
        Me.TabOther.ResumeLayout(False)
        Me.TabOther.PerformLayout()
        CType(Me.Frame4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.adcGoodCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpecDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcGoodBNDSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcGood.ResumeLayout(False)
        Me.adcGood.PerformLayout()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SplitList.Panel1.ResumeLayout(False)
        Me.SplitList.Panel2.ResumeLayout(False)
        CType(Me.SplitList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitList.ResumeLayout(False)
        CType(Me.GridGood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
