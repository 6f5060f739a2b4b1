Partial Class frmDist
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDist))
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmdsave = New System.Windows.Forms.Button()
        Me.cmdexit = New System.Windows.Forms.Button()
        Me.CmdStatusApply = New System.Windows.Forms.Button()
        Me.CmdTahvilD = New System.Windows.Forms.Button()
        Me.CmdTahvilG = New System.Windows.Forms.Button()
        Me.CmdDistAply = New System.Windows.Forms.Button()
        Me.CmdChapToziKala = New System.Windows.Forms.Button()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.txtReciever = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDistway = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbStatusFilter = New System.Windows.Forms.ComboBox()
        Me.txtTNo = New System.Windows.Forms.TextBox()
        Me.txtFNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MskDistDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbTahvilG = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbTahvilD = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTakhirDays = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._Option1_4 = New System.Windows.Forms.RadioButton()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_2 = New System.Windows.Forms.RadioButton()
        Me.idDis = New System.Windows.Forms.TextBox()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me.StartDate = New System.Windows.Forms.MaskedTextBox()
        Me.End_Date = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.CmdChap = New System.Windows.Forms.Button()
        Me.cmdPdf = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.cmdshowfact = New System.Windows.Forms.Button()
        Me.cmdshowdist = New System.Windows.Forms.Button()
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.SplitGrid = New System.Windows.Forms.SplitContainer()
        Me.SplitImage = New System.Windows.Forms.SplitContainer()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand6 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.Sel = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.CmbCheckStatus = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.FinancYearCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactNoCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactDateCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.InvCodeCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.SaresidDateCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.FactPriceCol = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.DetailCode1Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DetailDesc1Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.DetailCode2Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DetailDesc2Col = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand8 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn14 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ComboSender = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ComboDeliver = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ComboRej = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BandedGridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Cllatitude = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.PicSign = New System.Windows.Forms.PictureBox()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSFrame1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SplitGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitGrid.Panel1.SuspendLayout()
        Me.SplitGrid.Panel2.SuspendLayout()
        Me.SplitGrid.SuspendLayout()
        CType(Me.SplitImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitImage.Panel1.SuspendLayout()
        Me.SplitImage.Panel2.SuspendLayout()
        Me.SplitImage.SuspendLayout()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbCheckStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboSender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboDeliver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboRej, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdLoad
        '
        Me.cmdLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoad.Image = CType(resources.GetObject("cmdLoad.Image"), System.Drawing.Image)
        Me.cmdLoad.Location = New System.Drawing.Point(7, 31)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoad.Size = New System.Drawing.Size(40, 42)
        Me.cmdLoad.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdLoad, "بازيابي")
        Me.cmdLoad.UseVisualStyleBackColor = False
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = "نمایش مراکز"
        Me.ChkComboInv.Location = New System.Drawing.Point(15, 20)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = True
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.ChkComboInv.Properties.Appearance.Options.UseFont = True
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(125, 21)
        SuperToolTip3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem3.Text = "مهم"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " & _
    "گردد"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.ChkComboInv.SuperTip = SuperToolTip3
        Me.ChkComboInv.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.ChkComboInv, "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب" & _
        " گردد")
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdsave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdsave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdsave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdsave.Image = CType(resources.GetObject("cmdsave.Image"), System.Drawing.Image)
        Me.cmdsave.Location = New System.Drawing.Point(91, 18)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdsave.Size = New System.Drawing.Size(55, 32)
        Me.cmdsave.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdsave, "ثبت")
        Me.cmdsave.UseVisualStyleBackColor = False
        '
        'cmdexit
        '
        Me.cmdexit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdexit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdexit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdexit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexit.Image = CType(resources.GetObject("cmdexit.Image"), System.Drawing.Image)
        Me.cmdexit.Location = New System.Drawing.Point(12, 18)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexit.Size = New System.Drawing.Size(55, 32)
        Me.cmdexit.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdexit, "خروج")
        Me.cmdexit.UseVisualStyleBackColor = False
        '
        'CmdStatusApply
        '
        Me.CmdStatusApply.BackColor = System.Drawing.SystemColors.Control
        Me.CmdStatusApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdStatusApply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdStatusApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdStatusApply.Image = CType(resources.GetObject("CmdStatusApply.Image"), System.Drawing.Image)
        Me.CmdStatusApply.Location = New System.Drawing.Point(208, 15)
        Me.CmdStatusApply.Name = "CmdStatusApply"
        Me.CmdStatusApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdStatusApply.Size = New System.Drawing.Size(46, 24)
        Me.CmdStatusApply.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.CmdStatusApply, "ثبت وضعیت برای همه")
        Me.CmdStatusApply.UseVisualStyleBackColor = False
        '
        'CmdTahvilD
        '
        Me.CmdTahvilD.BackColor = System.Drawing.SystemColors.Control
        Me.CmdTahvilD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdTahvilD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdTahvilD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdTahvilD.Image = CType(resources.GetObject("CmdTahvilD.Image"), System.Drawing.Image)
        Me.CmdTahvilD.Location = New System.Drawing.Point(6, 17)
        Me.CmdTahvilD.Name = "CmdTahvilD"
        Me.CmdTahvilD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdTahvilD.Size = New System.Drawing.Size(46, 24)
        Me.CmdTahvilD.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.CmdTahvilD, "ثبت وضعیت برای همه")
        Me.CmdTahvilD.UseVisualStyleBackColor = False
        '
        'CmdTahvilG
        '
        Me.CmdTahvilG.BackColor = System.Drawing.SystemColors.Control
        Me.CmdTahvilG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdTahvilG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdTahvilG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdTahvilG.Image = CType(resources.GetObject("CmdTahvilG.Image"), System.Drawing.Image)
        Me.CmdTahvilG.Location = New System.Drawing.Point(6, 46)
        Me.CmdTahvilG.Name = "CmdTahvilG"
        Me.CmdTahvilG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdTahvilG.Size = New System.Drawing.Size(46, 24)
        Me.CmdTahvilG.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.CmdTahvilG, "ثبت وضعیت برای همه")
        Me.CmdTahvilG.UseVisualStyleBackColor = False
        '
        'CmdDistAply
        '
        Me.CmdDistAply.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDistAply.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDistAply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdDistAply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDistAply.Image = CType(resources.GetObject("CmdDistAply.Image"), System.Drawing.Image)
        Me.CmdDistAply.Location = New System.Drawing.Point(208, 46)
        Me.CmdDistAply.Name = "CmdDistAply"
        Me.CmdDistAply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdDistAply.Size = New System.Drawing.Size(46, 24)
        Me.CmdDistAply.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.CmdDistAply, "ثبت وضعیت برای همه")
        Me.CmdDistAply.UseVisualStyleBackColor = False
        '
        'CmdChapToziKala
        '
        Me.CmdChapToziKala.BackColor = System.Drawing.SystemColors.Control
        Me.CmdChapToziKala.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChapToziKala.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdChapToziKala.Image = CType(resources.GetObject("CmdChapToziKala.Image"), System.Drawing.Image)
        Me.CmdChapToziKala.Location = New System.Drawing.Point(543, 18)
        Me.CmdChapToziKala.Name = "CmdChapToziKala"
        Me.CmdChapToziKala.Size = New System.Drawing.Size(55, 32)
        Me.CmdChapToziKala.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.CmdChapToziKala, "برگه توزیع کالا")
        Me.CmdChapToziKala.UseVisualStyleBackColor = False
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Enabled = False
        Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.Color.Black
        Me.FinancYear.Location = New System.Drawing.Point(1096, 15)
        Me.FinancYear.MaxLength = 5
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(39, 18)
        Me.FinancYear.TabIndex = 0
        Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.txtReciever)
        Me.SSFrame1.Controls.Add(Me.Label13)
        Me.SSFrame1.Controls.Add(Me.txtDistway)
        Me.SSFrame1.Controls.Add(Me.Label12)
        Me.SSFrame1.Controls.Add(Me.Label11)
        Me.SSFrame1.Controls.Add(Me.CmbStatusFilter)
        Me.SSFrame1.Controls.Add(Me.txtTNo)
        Me.SSFrame1.Controls.Add(Me.txtFNo)
        Me.SSFrame1.Controls.Add(Me.Label1)
        Me.SSFrame1.Controls.Add(Me.Label5)
        Me.SSFrame1.Controls.Add(Me.GroupBox2)
        Me.SSFrame1.Controls.Add(Me.GroupBox1)
        Me.SSFrame1.Controls.Add(Me.cmdLoad)
        Me.SSFrame1.Controls.Add(Me.FinancYear)
        Me.SSFrame1.Controls.Add(Me.StartDate)
        Me.SSFrame1.Controls.Add(Me.End_Date)
        Me.SSFrame1.Controls.Add(Me.Label4)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Controls.Add(Me.Label2)
        Me.SSFrame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(1178, 100)
        Me.SSFrame1.TabIndex = 0
        Me.SSFrame1.TabStop = False
        '
        'txtReciever
        '
        Me.txtReciever.AcceptsReturn = True
        Me.txtReciever.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReciever.BackColor = System.Drawing.SystemColors.Window
        Me.txtReciever.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReciever.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReciever.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.txtReciever.ForeColor = System.Drawing.Color.Black
        Me.txtReciever.Location = New System.Drawing.Point(781, 41)
        Me.txtReciever.MaxLength = 200
        Me.txtReciever.Name = "txtReciever"
        Me.txtReciever.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReciever.Size = New System.Drawing.Size(103, 19)
        Me.txtReciever.TabIndex = 200
        Me.txtReciever.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(881, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(77, 17)
        Me.Label13.TabIndex = 199
        Me.Label13.Text = ":تحویل گیرنده"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDistway
        '
        Me.txtDistway.AcceptsReturn = True
        Me.txtDistway.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDistway.BackColor = System.Drawing.SystemColors.Window
        Me.txtDistway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDistway.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDistway.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.txtDistway.ForeColor = System.Drawing.Color.Black
        Me.txtDistway.Location = New System.Drawing.Point(781, 14)
        Me.txtDistway.MaxLength = 200
        Me.txtDistway.Name = "txtDistway"
        Me.txtDistway.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDistway.Size = New System.Drawing.Size(103, 19)
        Me.txtDistway.TabIndex = 198
        Me.txtDistway.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(881, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(77, 17)
        Me.Label12.TabIndex = 197
        Me.Label12.Text = ":مسیر توزیع"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(1048, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(45, 17)
        Me.Label11.TabIndex = 195
        Me.Label11.Text = ":وضعیت"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbStatusFilter
        '
        Me.CmbStatusFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbStatusFilter.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.CmbStatusFilter.FormattingEnabled = True
        Me.CmbStatusFilter.Items.AddRange(New Object() {"توزیع شده", "صدور فاکتور", "همه"})
        Me.CmbStatusFilter.Location = New System.Drawing.Point(965, 13)
        Me.CmbStatusFilter.Name = "CmbStatusFilter"
        Me.CmbStatusFilter.Size = New System.Drawing.Size(82, 19)
        Me.CmbStatusFilter.TabIndex = 49
        '
        'txtTNo
        '
        Me.txtTNo.AcceptsReturn = True
        Me.txtTNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTNo.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTNo.ForeColor = System.Drawing.Color.Black
        Me.txtTNo.Location = New System.Drawing.Point(965, 66)
        Me.txtTNo.MaxLength = 9
        Me.txtTNo.Name = "txtTNo"
        Me.txtTNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTNo.Size = New System.Drawing.Size(51, 18)
        Me.txtTNo.TabIndex = 46
        Me.txtTNo.Text = "99999999"
        Me.txtTNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFNo
        '
        Me.txtFNo.AcceptsReturn = True
        Me.txtFNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFNo.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFNo.ForeColor = System.Drawing.Color.Black
        Me.txtFNo.Location = New System.Drawing.Point(1070, 65)
        Me.txtFNo.MaxLength = 7
        Me.txtFNo.Name = "txtFNo"
        Me.txtFNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFNo.Size = New System.Drawing.Size(51, 18)
        Me.txtFNo.TabIndex = 45
        Me.txtFNo.Text = "1"
        Me.txtFNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(1016, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 17)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = ": تا شماره "
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1131, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(50, 17)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = ": ازشماره "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmdDistAply)
        Me.GroupBox2.Controls.Add(Me.MskDistDate)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.CmdTahvilG)
        Me.GroupBox2.Controls.Add(Me.CmbTahvilG)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.CmdTahvilD)
        Me.GroupBox2.Controls.Add(Me.CmbTahvilD)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.CmdStatusApply)
        Me.GroupBox2.Controls.Add(Me.CmbStatus)
        Me.GroupBox2.Location = New System.Drawing.Point(56, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(405, 79)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تعیین وضعیت"
        '
        'MskDistDate
        '
        Me.MskDistDate.AllowPromptAsInput = False
        Me.MskDistDate.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.MskDistDate.Location = New System.Drawing.Point(260, 49)
        Me.MskDistDate.Mask = "####/##/##"
        Me.MskDistDate.Name = "MskDistDate"
        Me.MskDistDate.Size = New System.Drawing.Size(82, 19)
        Me.MskDistDate.TabIndex = 55
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(342, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(62, 17)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = ": تاریخ توزیع "
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(139, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(67, 17)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = ":تحویل گیرنده"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbTahvilG
        '
        Me.CmbTahvilG.DisplayMember = "Family"
        Me.CmbTahvilG.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.CmbTahvilG.FormattingEnabled = True
        Me.CmbTahvilG.Location = New System.Drawing.Point(58, 48)
        Me.CmbTahvilG.Name = "CmbTahvilG"
        Me.CmbTahvilG.Size = New System.Drawing.Size(77, 19)
        Me.CmbTahvilG.TabIndex = 52
        Me.CmbTahvilG.ValueMember = "Family"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(141, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 17)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = ":تحویل دهنده"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbTahvilD
        '
        Me.CmbTahvilD.DisplayMember = "Family"
        Me.CmbTahvilD.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.CmbTahvilD.FormattingEnabled = True
        Me.CmbTahvilD.Location = New System.Drawing.Point(58, 19)
        Me.CmbTahvilD.Name = "CmbTahvilD"
        Me.CmbTahvilD.Size = New System.Drawing.Size(77, 19)
        Me.CmbTahvilD.TabIndex = 49
        Me.CmbTahvilD.ValueMember = "Family"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(342, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = ":وضعیت"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbStatus
        '
        Me.CmbStatus.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"توزیع شده", "صدور فاکتور"})
        Me.CmbStatus.Location = New System.Drawing.Point(260, 17)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(82, 19)
        Me.CmbStatus.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTakhirDays)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me._Option1_4)
        Me.GroupBox1.Controls.Add(Me._Option1_1)
        Me.GroupBox1.Controls.Add(Me._Option1_2)
        Me.GroupBox1.Controls.Add(Me.idDis)
        Me.GroupBox1.Controls.Add(Me._Option1_0)
        Me.GroupBox1.Controls.Add(Me.ChkComboInv)
        Me.GroupBox1.Location = New System.Drawing.Point(463, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 84)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "انتخاب انبار ها و مراکز فعالیت"
        '
        'txtTakhirDays
        '
        Me.txtTakhirDays.AcceptsReturn = True
        Me.txtTakhirDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtTakhirDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakhirDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTakhirDays.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.txtTakhirDays.ForeColor = System.Drawing.Color.Black
        Me.txtTakhirDays.Location = New System.Drawing.Point(15, 51)
        Me.txtTakhirDays.MaxLength = 7
        Me.txtTakhirDays.Name = "txtTakhirDays"
        Me.txtTakhirDays.ReadOnly = True
        Me.txtTakhirDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTakhirDays.Size = New System.Drawing.Size(86, 19)
        Me.txtTakhirDays.TabIndex = 47
        Me.txtTakhirDays.Text = "200"
        Me.txtTakhirDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(107, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(56, 17)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = ":تاخیر مجاز"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Option1_4
        '
        Me._Option1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_4.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Option1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_4, CType(3, Short))
        Me._Option1_4.Location = New System.Drawing.Point(146, 42)
        Me._Option1_4.Name = "_Option1_4"
        Me._Option1_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Option1_4.Size = New System.Drawing.Size(129, 18)
        Me._Option1_4.TabIndex = 39
        Me._Option1_4.TabStop = True
        Me._Option1_4.Text = "به تفكيك‌ تحویل گیرنده"
        Me._Option1_4.UseVisualStyleBackColor = False
        '
        '_Option1_1
        '
        Me._Option1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_1.Checked = True
        Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Option1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
        Me._Option1_1.Location = New System.Drawing.Point(166, 7)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Option1_1.Size = New System.Drawing.Size(109, 17)
        Me._Option1_1.TabIndex = 2
        Me._Option1_1.TabStop = True
        Me._Option1_1.Text = "به تفكيك‌ مسیر"
        Me._Option1_1.UseVisualStyleBackColor = False
        '
        '_Option1_2
        '
        Me._Option1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Option1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
        Me._Option1_2.Location = New System.Drawing.Point(181, 60)
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Option1_2.Size = New System.Drawing.Size(94, 17)
        Me._Option1_2.TabIndex = 36
        Me._Option1_2.TabStop = True
        Me._Option1_2.Text = "به تفكيك‌ ویزیتور"
        Me._Option1_2.UseVisualStyleBackColor = False
        '
        'idDis
        '
        Me.idDis.AcceptsReturn = True
        Me.idDis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.idDis.BackColor = System.Drawing.Color.White
        Me.idDis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.idDis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.idDis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.idDis.ForeColor = System.Drawing.Color.Blue
        Me.idDis.Location = New System.Drawing.Point(-415, 49)
        Me.idDis.MaxLength = 5
        Me.idDis.Name = "idDis"
        Me.idDis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.idDis.Size = New System.Drawing.Size(41, 20)
        Me.idDis.TabIndex = 4
        Me.idDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.idDis.Visible = False
        '
        '_Option1_0
        '
        Me._Option1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_0.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Option1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
        Me._Option1_0.Location = New System.Drawing.Point(168, 22)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Option1_0.Size = New System.Drawing.Size(107, 24)
        Me._Option1_0.TabIndex = 1
        Me._Option1_0.Text = "به تفكيك وضعیت"
        Me._Option1_0.UseVisualStyleBackColor = False
        '
        'StartDate
        '
        Me.StartDate.AllowPromptAsInput = False
        Me.StartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StartDate.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.StartDate.ForeColor = System.Drawing.Color.Black
        Me.StartDate.Location = New System.Drawing.Point(1070, 40)
        Me.StartDate.Mask = "####/##/##"
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(65, 19)
        Me.StartDate.TabIndex = 5
        '
        'End_Date
        '
        Me.End_Date.AllowPromptAsInput = False
        Me.End_Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.End_Date.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.End_Date.Location = New System.Drawing.Point(965, 39)
        Me.End_Date.Mask = "####/##/##"
        Me.End_Date.Name = "End_Date"
        Me.End_Date.Size = New System.Drawing.Size(65, 18)
        Me.End_Date.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(1139, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(32, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = ": سال مالي "
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1029, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(48, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = ": تاتاريخ "
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1132, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(50, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = ": ازتاريخ "
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.CmdChapToziKala)
        Me.SSFrame2.Controls.Add(Me.CmdChap)
        Me.SSFrame2.Controls.Add(Me.cmdPdf)
        Me.SSFrame2.Controls.Add(Me.ExpExcel)
        Me.SSFrame2.Controls.Add(Me.cmdshowfact)
        Me.SSFrame2.Controls.Add(Me.cmdsave)
        Me.SSFrame2.Controls.Add(Me.cmdexit)
        Me.SSFrame2.Controls.Add(Me.cmdshowdist)
        Me.SSFrame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(1178, 65)
        Me.SSFrame2.TabIndex = 8
        Me.SSFrame2.TabStop = False
        '
        'CmdChap
        '
        Me.CmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.CmdChap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdChap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdChap.Image = CType(resources.GetObject("CmdChap.Image"), System.Drawing.Image)
        Me.CmdChap.Location = New System.Drawing.Point(163, 18)
        Me.CmdChap.Name = "CmdChap"
        Me.CmdChap.Size = New System.Drawing.Size(55, 32)
        Me.CmdChap.TabIndex = 99
        Me.CmdChap.UseVisualStyleBackColor = False
        '
        'cmdPdf
        '
        Me.cmdPdf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPdf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPdf.Image = CType(resources.GetObject("cmdPdf.Image"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(421, 18)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(55, 32)
        Me.cmdPdf.TabIndex = 98
        Me.cmdPdf.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(482, 18)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(55, 32)
        Me.ExpExcel.TabIndex = 97
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'cmdshowfact
        '
        Me.cmdshowfact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdshowfact.BackColor = System.Drawing.SystemColors.Control
        Me.cmdshowfact.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdshowfact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdshowfact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshowfact.Image = CType(resources.GetObject("cmdshowfact.Image"), System.Drawing.Image)
        Me.cmdshowfact.Location = New System.Drawing.Point(1058, 13)
        Me.cmdshowfact.Name = "cmdshowfact"
        Me.cmdshowfact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdshowfact.Size = New System.Drawing.Size(108, 36)
        Me.cmdshowfact.TabIndex = 1
        Me.cmdshowfact.Text = "مشاهده فاکتور"
        Me.cmdshowfact.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdshowfact.UseVisualStyleBackColor = False
        '
        'cmdshowdist
        '
        Me.cmdshowdist.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdshowdist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdshowdist.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdshowdist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdshowdist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshowdist.Image = CType(resources.GetObject("cmdshowdist.Image"), System.Drawing.Image)
        Me.cmdshowdist.Location = New System.Drawing.Point(944, 13)
        Me.cmdshowdist.Name = "cmdshowdist"
        Me.cmdshowdist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdshowdist.Size = New System.Drawing.Size(108, 36)
        Me.cmdshowdist.TabIndex = 2
        Me.cmdshowdist.Text = "مشاهده برگه توزیع"
        Me.cmdshowdist.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdshowdist.UseVisualStyleBackColor = False
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "RibbonPage2"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Caramel"
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMain.IsSplitterFixed = True
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SSFrame1)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.SplitGrid)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1178, 709)
        Me.SplitMain.SplitterDistance = 100
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 10
        '
        'SplitGrid
        '
        Me.SplitGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitGrid.Location = New System.Drawing.Point(0, 0)
        Me.SplitGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitGrid.Name = "SplitGrid"
        Me.SplitGrid.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitGrid.Panel1
        '
        Me.SplitGrid.Panel1.Controls.Add(Me.SplitImage)
        Me.SplitGrid.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitGrid.Panel2
        '
        Me.SplitGrid.Panel2.Controls.Add(Me.SSFrame2)
        Me.SplitGrid.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitGrid.Size = New System.Drawing.Size(1178, 607)
        Me.SplitGrid.SplitterDistance = 540
        Me.SplitGrid.SplitterWidth = 2
        Me.SplitGrid.TabIndex = 2
        '
        'SplitImage
        '
        Me.SplitImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitImage.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitImage.IsSplitterFixed = True
        Me.SplitImage.Location = New System.Drawing.Point(0, 0)
        Me.SplitImage.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitImage.Name = "SplitImage"
        '
        'SplitImage.Panel1
        '
        Me.SplitImage.Panel1.Controls.Add(Me.MGrid)
        Me.SplitImage.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitImage.Panel2
        '
        Me.SplitImage.Panel2.Controls.Add(Me.PicSign)
        Me.SplitImage.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitImage.Panel2Collapsed = True
        Me.SplitImage.Size = New System.Drawing.Size(1178, 540)
        Me.SplitImage.SplitterDistance = 937
        Me.SplitImage.SplitterWidth = 2
        Me.SplitImage.TabIndex = 2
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
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.CmbCheckStatus, Me.ComboRej, Me.ComboDeliver, Me.ComboSender})
        Me.MGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MGrid.Size = New System.Drawing.Size(1178, 540)
        Me.MGrid.TabIndex = 194
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand6, Me.gridBand3, Me.gridBand1, Me.gridBand2, Me.gridBand8})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.Sel, Me.BandedGridColumn1, Me.InvCodeCol, Me.FinancYearCol, Me.FactNoCol, Me.FactDateCol, Me.SaresidDateCol, Me.FactPriceCol, Me.DetailCode1Col, Me.DetailDesc1Col, Me.DetailCode2Col, Me.DetailDesc2Col, Me.BandedGridColumn9, Me.BandedGridColumn2, Me.BandedGridColumn13, Me.BandedGridColumn4, Me.BandedGridColumn5, Me.BandedGridColumn7, Me.BandedGridColumn14, Me.BandedGridColumn8, Me.BandedGridColumn10, Me.BandedGridColumn11, Me.BandedGridColumn12, Me.BandedGridColumn6, Me.Cllatitude, Me.BandedGridColumn3})
        Me.GV.GridControl = Me.MGrid
        Me.GV.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, "", Nothing, "")})
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.GV.OptionsCustomization.CustomizationFormSnapMode = DevExpress.Utils.Controls.SnapMode.All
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
        'gridBand6
        '
        Me.gridBand6.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gridBand6.AppearanceHeader.Options.UseFont = True
        Me.gridBand6.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand6.Caption = "وضعیت"
        Me.gridBand6.Columns.Add(Me.Sel)
        Me.gridBand6.Columns.Add(Me.BandedGridColumn1)
        Me.gridBand6.Name = "gridBand6"
        Me.gridBand6.OptionsBand.FixedWidth = True
        Me.gridBand6.VisibleIndex = 0
        Me.gridBand6.Width = 150
        '
        'Sel
        '
        Me.Sel.Caption = "انتخاب"
        Me.Sel.FieldName = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.Sel.Visible = True
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "وضعیت"
        Me.BandedGridColumn1.ColumnEdit = Me.CmbCheckStatus
        Me.BandedGridColumn1.FieldName = "Status"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Visible = True
        '
        'CmbCheckStatus
        '
        Me.CmbCheckStatus.AutoHeight = False
        Me.CmbCheckStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbCheckStatus.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Status", "کد", 20, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusDesc", "وضعیت")})
        Me.CmbCheckStatus.DisplayMember = "StatusDesc"
        Me.CmbCheckStatus.KeyMember = "Status"
        Me.CmbCheckStatus.Name = "CmbCheckStatus"
        Me.CmbCheckStatus.NullText = "صدور فاکتور"
        Me.CmbCheckStatus.ValueMember = "Status"
        '
        'gridBand3
        '
        Me.gridBand3.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand3.Caption = "فاکتور"
        Me.gridBand3.Columns.Add(Me.FinancYearCol)
        Me.gridBand3.Columns.Add(Me.FactNoCol)
        Me.gridBand3.Columns.Add(Me.FactDateCol)
        Me.gridBand3.Columns.Add(Me.InvCodeCol)
        Me.gridBand3.Columns.Add(Me.SaresidDateCol)
        Me.gridBand3.Columns.Add(Me.FactPriceCol)
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.OptionsBand.FixedWidth = True
        Me.gridBand3.VisibleIndex = 1
        Me.gridBand3.Width = 445
        '
        'FinancYearCol
        '
        Me.FinancYearCol.Caption = "سال"
        Me.FinancYearCol.FieldName = "FinancYear"
        Me.FinancYearCol.Name = "FinancYearCol"
        Me.FinancYearCol.OptionsColumn.AllowEdit = False
        Me.FinancYearCol.OptionsEditForm.VisibleIndex = 1
        Me.FinancYearCol.Visible = True
        Me.FinancYearCol.Width = 45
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
        Me.FactNoCol.Width = 81
        '
        'FactDateCol
        '
        Me.FactDateCol.Caption = "تاریخ"
        Me.FactDateCol.FieldName = "StrDate"
        Me.FactDateCol.Name = "FactDateCol"
        Me.FactDateCol.OptionsColumn.AllowEdit = False
        Me.FactDateCol.OptionsEditForm.VisibleIndex = 3
        Me.FactDateCol.Visible = True
        Me.FactDateCol.Width = 71
        '
        'InvCodeCol
        '
        Me.InvCodeCol.Caption = "انبار"
        Me.InvCodeCol.DisplayFormat.FormatString = "N0"
        Me.InvCodeCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.InvCodeCol.FieldName = "InvCode"
        Me.InvCodeCol.Name = "InvCodeCol"
        Me.InvCodeCol.OptionsColumn.AllowEdit = False
        Me.InvCodeCol.OptionsEditForm.VisibleIndex = 4
        Me.InvCodeCol.Visible = True
        Me.InvCodeCol.Width = 49
        '
        'SaresidDateCol
        '
        Me.SaresidDateCol.Caption = "سررسید"
        Me.SaresidDateCol.FieldName = "creditDays"
        Me.SaresidDateCol.Name = "SaresidDateCol"
        Me.SaresidDateCol.OptionsColumn.AllowEdit = False
        Me.SaresidDateCol.OptionsEditForm.VisibleIndex = 5
        Me.SaresidDateCol.Visible = True
        Me.SaresidDateCol.Width = 86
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
        Me.FactPriceCol.Width = 113
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "مشتری"
        Me.gridBand1.Columns.Add(Me.DetailCode1Col)
        Me.gridBand1.Columns.Add(Me.DetailDesc1Col)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.OptionsBand.FixedWidth = True
        Me.gridBand1.VisibleIndex = 2
        Me.gridBand1.Width = 272
        '
        'DetailCode1Col
        '
        Me.DetailCode1Col.Caption = "کد"
        Me.DetailCode1Col.FieldName = "DetailCode1"
        Me.DetailCode1Col.Name = "DetailCode1Col"
        Me.DetailCode1Col.OptionsColumn.AllowEdit = False
        Me.DetailCode1Col.OptionsEditForm.VisibleIndex = 6
        Me.DetailCode1Col.Visible = True
        Me.DetailCode1Col.Width = 91
        '
        'DetailDesc1Col
        '
        Me.DetailDesc1Col.AppearanceCell.Options.UseTextOptions = True
        Me.DetailDesc1Col.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.DetailDesc1Col.Caption = "شرح"
        Me.DetailDesc1Col.FieldName = "DetailAccDesc1"
        Me.DetailDesc1Col.Name = "DetailDesc1Col"
        Me.DetailDesc1Col.OptionsColumn.AllowEdit = False
        Me.DetailDesc1Col.OptionsEditForm.VisibleIndex = 7
        Me.DetailDesc1Col.Visible = True
        Me.DetailDesc1Col.Width = 181
        '
        'gridBand2
        '
        Me.gridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand2.Caption = "ویزیتور"
        Me.gridBand2.Columns.Add(Me.DetailCode2Col)
        Me.gridBand2.Columns.Add(Me.DetailDesc2Col)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.OptionsBand.FixedWidth = True
        Me.gridBand2.VisibleIndex = 3
        Me.gridBand2.Width = 268
        '
        'DetailCode2Col
        '
        Me.DetailCode2Col.Caption = "کد"
        Me.DetailCode2Col.FieldName = "DetailCode2"
        Me.DetailCode2Col.Name = "DetailCode2Col"
        Me.DetailCode2Col.OptionsColumn.AllowEdit = False
        Me.DetailCode2Col.OptionsEditForm.VisibleIndex = 8
        Me.DetailCode2Col.Visible = True
        Me.DetailCode2Col.Width = 84
        '
        'DetailDesc2Col
        '
        Me.DetailDesc2Col.AppearanceCell.Options.UseTextOptions = True
        Me.DetailDesc2Col.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.DetailDesc2Col.Caption = "شرح"
        Me.DetailDesc2Col.FieldName = "DetailAccDesc2"
        Me.DetailDesc2Col.Name = "DetailDesc2Col"
        Me.DetailDesc2Col.OptionsColumn.AllowEdit = False
        Me.DetailDesc2Col.OptionsEditForm.VisibleIndex = 9
        Me.DetailDesc2Col.Visible = True
        Me.DetailDesc2Col.Width = 184
        '
        'gridBand8
        '
        Me.gridBand8.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand8.Caption = "توزیع"
        Me.gridBand8.Columns.Add(Me.BandedGridColumn9)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn7)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn10)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn5)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn14)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn3)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn13)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn2)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn4)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn8)
        Me.gridBand8.Columns.Add(Me.Cllatitude)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn6)
        Me.gridBand8.Columns.Add(Me.BandedGridColumn11)
        Me.gridBand8.Name = "gridBand8"
        Me.gridBand8.VisibleIndex = 4
        Me.gridBand8.Width = 654
        '
        'BandedGridColumn9
        '
        Me.BandedGridColumn9.Caption = "تاریخ توزیع"
        Me.BandedGridColumn9.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.BandedGridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.BandedGridColumn9.FieldName = "strDateDist"
        Me.BandedGridColumn9.Name = "BandedGridColumn9"
        Me.BandedGridColumn9.Visible = True
        '
        'BandedGridColumn7
        '
        Me.BandedGridColumn7.Caption = "پیامک"
        Me.BandedGridColumn7.FieldName = "SmsStatus"
        Me.BandedGridColumn7.Name = "BandedGridColumn7"
        Me.BandedGridColumn7.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn7.Visible = True
        Me.BandedGridColumn7.Width = 32
        '
        'BandedGridColumn10
        '
        Me.BandedGridColumn10.Caption = "برگشتی"
        Me.BandedGridColumn10.FieldName = "HasReject"
        Me.BandedGridColumn10.Name = "BandedGridColumn10"
        Me.BandedGridColumn10.Visible = True
        Me.BandedGridColumn10.Width = 34
        '
        'BandedGridColumn5
        '
        Me.BandedGridColumn5.Caption = "چک"
        Me.BandedGridColumn5.FieldName = "cashDelivery"
        Me.BandedGridColumn5.Name = "BandedGridColumn5"
        Me.BandedGridColumn5.Visible = True
        Me.BandedGridColumn5.Width = 28
        '
        'BandedGridColumn14
        '
        Me.BandedGridColumn14.Caption = "حسابداری"
        Me.BandedGridColumn14.FieldName = "HasAccounting"
        Me.BandedGridColumn14.Name = "BandedGridColumn14"
        Me.BandedGridColumn14.Visible = True
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.Caption = "مسیر توزیع"
        Me.BandedGridColumn3.FieldName = "DisWay"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 89
        '
        'BandedGridColumn13
        '
        Me.BandedGridColumn13.Caption = "تحویل دهنده"
        Me.BandedGridColumn13.ColumnEdit = Me.ComboSender
        Me.BandedGridColumn13.FieldName = "Sender"
        Me.BandedGridColumn13.Name = "BandedGridColumn13"
        Me.BandedGridColumn13.Visible = True
        '
        'ComboSender
        '
        Me.ComboSender.AutoHeight = False
        Me.ComboSender.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboSender.Name = "ComboSender"
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "تحویل گیرنده"
        Me.BandedGridColumn2.ColumnEdit = Me.ComboDeliver
        Me.BandedGridColumn2.FieldName = "receiver"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 89
        '
        'ComboDeliver
        '
        Me.ComboDeliver.AutoHeight = False
        Me.ComboDeliver.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboDeliver.Name = "ComboDeliver"
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Caption = "دلیل برگشت"
        Me.BandedGridColumn4.ColumnEdit = Me.ComboRej
        Me.BandedGridColumn4.FieldName = "rejectReason"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.Width = 67
        '
        'ComboRej
        '
        Me.ComboRej.AutoHeight = False
        Me.ComboRej.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboRej.Items.AddRange(New Object() {"عدم نیاز", "ارسال دیر مرسوله", "تامین موجودی", "سایر"})
        Me.ComboRej.Name = "ComboRej"
        '
        'BandedGridColumn8
        '
        Me.BandedGridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn8.Caption = "زمان"
        Me.BandedGridColumn8.FieldName = "TimeSend"
        Me.BandedGridColumn8.Name = "BandedGridColumn8"
        Me.BandedGridColumn8.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn8.Visible = True
        Me.BandedGridColumn8.Width = 39
        '
        'Cllatitude
        '
        Me.Cllatitude.Caption = "latitude"
        Me.Cllatitude.FieldName = "latitude"
        Me.Cllatitude.Name = "Cllatitude"
        Me.Cllatitude.OptionsColumn.AllowEdit = False
        Me.Cllatitude.Visible = True
        Me.Cllatitude.Width = 49
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.Caption = "longitude"
        Me.BandedGridColumn6.FieldName = "longitude"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.Width = 49
        '
        'BandedGridColumn11
        '
        Me.BandedGridColumn11.Caption = "توضیحات"
        Me.BandedGridColumn11.FieldName = "Descreption"
        Me.BandedGridColumn11.Name = "BandedGridColumn11"
        Me.BandedGridColumn11.Visible = True
        Me.BandedGridColumn11.Width = 20
        '
        'BandedGridColumn12
        '
        Me.BandedGridColumn12.Caption = "مکان"
        Me.BandedGridColumn12.FieldName = "LocationStatus"
        Me.BandedGridColumn12.Name = "BandedGridColumn12"
        Me.BandedGridColumn12.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn12.Visible = True
        '
        'PicSign
        '
        Me.PicSign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicSign.Location = New System.Drawing.Point(0, 0)
        Me.PicSign.Margin = New System.Windows.Forms.Padding(2)
        Me.PicSign.Name = "PicSign"
        Me.PicSign.Size = New System.Drawing.Size(96, 100)
        Me.PicSign.TabIndex = 2
        Me.PicSign.TabStop = False
        '
        'frmDist
        '
        Me.ClientSize = New System.Drawing.Size(1178, 709)
        Me.Controls.Add(Me.SplitMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(69, 123)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDist"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "توزیع کالا"
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SplitGrid.Panel1.ResumeLayout(False)
        Me.SplitGrid.Panel2.ResumeLayout(False)
        CType(Me.SplitGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitGrid.ResumeLayout(False)
        Me.SplitImage.Panel1.ResumeLayout(False)
        Me.SplitImage.Panel2.ResumeLayout(False)
        CType(Me.SplitImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitImage.ResumeLayout(False)
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbCheckStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboSender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboDeliver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboRej, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
