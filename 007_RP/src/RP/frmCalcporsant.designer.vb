Namespace RP
Partial Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcporsant))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbDetailCode = New System.Windows.Forms.ComboBox()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TxtTDateDocs = New System.Windows.Forms.MaskedTextBox()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtFDateDocs = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtTDateCheq = New System.Windows.Forms.MaskedTextBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtFDateCheq = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtTDateOpenFact = New System.Windows.Forms.MaskedTextBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtFDateOpenFact = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSahm = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GrpDoc = New System.Windows.Forms.GroupBox()
        Me.CmdDocIns = New System.Windows.Forms.Button()
        Me.CmdDocDel = New System.Windows.Forms.Button()
        Me.chkAutoDoc = New System.Windows.Forms.CheckBox()
        Me.TxtDoc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FMonth = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.BDesc = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BPriceSale_B = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BMarginPer = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemMemoExEditCheq = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit()
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridSale = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridsaleLookUp = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridBuy = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridBuyLookUp = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridVerify = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridVerifyLookUp = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ContainerEdit = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.ContainerControl = New DevExpress.XtraEditors.PopupContainerControl()
        Me.GridContains = New DevExpress.XtraGrid.GridControl()
        Me.GridViewContains = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GrpDoc.SuspendLayout
        CType(Me.ChkComboInv.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.MGrid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GV,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RepositoryItemMemoExEditCheq,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridSale,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridsaleLookUp,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridBuy,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridBuyLookUp,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridVerify,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridVerifyLookUp,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ContainerEdit,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ContainerControl,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridContains,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridViewContains,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"),System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(12, 76)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(67, 33)
        Me.cmdExit.TabIndex = 52
        Me.cmdExit.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmbDetailCode)
        Me.GroupBox1.Controls.Add(Me.LabelControl8)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtSahm)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.GrpDoc)
        Me.GroupBox1.Controls.Add(Me.TxtDoc)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.FMonth)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtFinancYear)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.LabelControl1)
        Me.GroupBox1.Controls.Add(Me.ChkComboInv)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdRet)
        Me.GroupBox1.Controls.Add(Me.cmdExit)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 423)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1737, 120)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = false
        '
        'CmbDetailCode
        '
        Me.CmbDetailCode.BackColor = System.Drawing.Color.Ivory
        Me.CmbDetailCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDetailCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbDetailCode.FormattingEnabled = true
        Me.CmbDetailCode.Location = New System.Drawing.Point(261, 20)
        Me.CmbDetailCode.Name = "CmbDetailCode"
        Me.CmbDetailCode.Size = New System.Drawing.Size(191, 21)
        Me.CmbDetailCode.TabIndex = 81
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl8.Appearance.Options.UseBackColor = true
        Me.LabelControl8.Location = New System.Drawing.Point(468, 22)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl8.TabIndex = 80
        Me.LabelControl8.Text = "طرف حساب"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TxtTDateDocs)
        Me.GroupBox5.Controls.Add(Me.LabelControl6)
        Me.GroupBox5.Controls.Add(Me.LabelControl7)
        Me.GroupBox5.Controls.Add(Me.TxtFDateDocs)
        Me.GroupBox5.Location = New System.Drawing.Point(586, 63)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(277, 46)
        Me.GroupBox5.TabIndex = 79
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "بازه زمانی اسنادمالی"
        '
        'TxtTDateDocs
        '
        Me.TxtTDateDocs.AllowPromptAsInput = false
        Me.TxtTDateDocs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtTDateDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtTDateDocs.Location = New System.Drawing.Point(11, 17)
        Me.TxtTDateDocs.Mask = "####/##/##"
        Me.TxtTDateDocs.Name = "TxtTDateDocs"
        Me.TxtTDateDocs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTDateDocs.Size = New System.Drawing.Size(74, 21)
        Me.TxtTDateDocs.TabIndex = 65
        Me.TxtTDateDocs.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl6.Appearance.Options.UseBackColor = true
        Me.LabelControl6.Location = New System.Drawing.Point(100, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl6.TabIndex = 64
        Me.LabelControl6.Text = "تا تاریخ"
        '
        'LabelControl7
        '
        Me.LabelControl7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl7.Appearance.Options.UseBackColor = true
        Me.LabelControl7.Location = New System.Drawing.Point(240, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl7.TabIndex = 62
        Me.LabelControl7.Text = "از تاریخ"
        '
        'TxtFDateDocs
        '
        Me.TxtFDateDocs.AllowPromptAsInput = false
        Me.TxtFDateDocs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtFDateDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtFDateDocs.Location = New System.Drawing.Point(146, 17)
        Me.TxtFDateDocs.Mask = "####/##/##"
        Me.TxtFDateDocs.Name = "TxtFDateDocs"
        Me.TxtFDateDocs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFDateDocs.Size = New System.Drawing.Size(74, 21)
        Me.TxtFDateDocs.TabIndex = 63
        Me.TxtFDateDocs.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TxtTdate)
        Me.GroupBox4.Controls.Add(Me.TxtFdate)
        Me.GroupBox4.Controls.Add(Me.LbtDocDateF)
        Me.GroupBox4.Controls.Add(Me.LbtDocDateTo)
        Me.GroupBox4.Location = New System.Drawing.Point(1435, 63)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(277, 46)
        Me.GroupBox4.TabIndex = 78
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "بازه زمانی اطلاعات "
        '
        'TxtTdate
        '
        Me.TxtTdate.AllowPromptAsInput = false
        Me.TxtTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(19, 19)
        Me.TxtTdate.Mask = "####/##/##"
        Me.TxtTdate.Name = "TxtTdate"
        Me.TxtTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtTdate.TabIndex = 61
        Me.TxtTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtFdate
        '
        Me.TxtFdate.AllowPromptAsInput = false
        Me.TxtFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(141, 19)
        Me.TxtFdate.Mask = "####/##/##"
        Me.TxtFdate.Name = "TxtFdate"
        Me.TxtFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtFdate.TabIndex = 59
        Me.TxtFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Options.UseBackColor = true
        Me.LbtDocDateF.Location = New System.Drawing.Point(221, 19)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(31, 13)
        Me.LbtDocDateF.TabIndex = 58
        Me.LbtDocDateF.Text = "از تاریخ"
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateTo.Appearance.Options.UseBackColor = true
        Me.LbtDocDateTo.Location = New System.Drawing.Point(99, 22)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(30, 13)
        Me.LbtDocDateTo.TabIndex = 60
        Me.LbtDocDateTo.Text = "تا تاریخ"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TxtTDateCheq)
        Me.GroupBox3.Controls.Add(Me.LabelControl4)
        Me.GroupBox3.Controls.Add(Me.LabelControl5)
        Me.GroupBox3.Controls.Add(Me.TxtFDateCheq)
        Me.GroupBox3.Location = New System.Drawing.Point(869, 63)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(277, 46)
        Me.GroupBox3.TabIndex = 77
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "بازه زمانی چک های برگشتی"
        '
        'TxtTDateCheq
        '
        Me.TxtTDateCheq.AllowPromptAsInput = false
        Me.TxtTDateCheq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtTDateCheq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtTDateCheq.Location = New System.Drawing.Point(11, 17)
        Me.TxtTDateCheq.Mask = "####/##/##"
        Me.TxtTDateCheq.Name = "TxtTDateCheq"
        Me.TxtTDateCheq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTDateCheq.Size = New System.Drawing.Size(74, 21)
        Me.TxtTDateCheq.TabIndex = 65
        Me.TxtTDateCheq.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl4.Appearance.Options.UseBackColor = true
        Me.LabelControl4.Location = New System.Drawing.Point(100, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl4.TabIndex = 64
        Me.LabelControl4.Text = "تا تاریخ"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl5.Appearance.Options.UseBackColor = true
        Me.LabelControl5.Location = New System.Drawing.Point(240, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl5.TabIndex = 62
        Me.LabelControl5.Text = "از تاریخ"
        '
        'TxtFDateCheq
        '
        Me.TxtFDateCheq.AllowPromptAsInput = false
        Me.TxtFDateCheq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtFDateCheq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtFDateCheq.Location = New System.Drawing.Point(146, 17)
        Me.TxtFDateCheq.Mask = "####/##/##"
        Me.TxtFDateCheq.Name = "TxtFDateCheq"
        Me.TxtFDateCheq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFDateCheq.Size = New System.Drawing.Size(74, 21)
        Me.TxtFDateCheq.TabIndex = 63
        Me.TxtFDateCheq.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TxtTDateOpenFact)
        Me.GroupBox2.Controls.Add(Me.LabelControl2)
        Me.GroupBox2.Controls.Add(Me.LabelControl3)
        Me.GroupBox2.Controls.Add(Me.TxtFDateOpenFact)
        Me.GroupBox2.Location = New System.Drawing.Point(1152, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(277, 46)
        Me.GroupBox2.TabIndex = 76
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "بازه زمانی فاکتورهای باز"
        '
        'TxtTDateOpenFact
        '
        Me.TxtTDateOpenFact.AllowPromptAsInput = false
        Me.TxtTDateOpenFact.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtTDateOpenFact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtTDateOpenFact.Location = New System.Drawing.Point(11, 17)
        Me.TxtTDateOpenFact.Mask = "####/##/##"
        Me.TxtTDateOpenFact.Name = "TxtTDateOpenFact"
        Me.TxtTDateOpenFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTDateOpenFact.Size = New System.Drawing.Size(74, 21)
        Me.TxtTDateOpenFact.TabIndex = 65
        Me.TxtTDateOpenFact.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl2.Appearance.Options.UseBackColor = true
        Me.LabelControl2.Location = New System.Drawing.Point(100, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl2.TabIndex = 64
        Me.LabelControl2.Text = "تا تاریخ"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl3.Appearance.Options.UseBackColor = true
        Me.LabelControl3.Location = New System.Drawing.Point(240, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl3.TabIndex = 62
        Me.LabelControl3.Text = "از تاریخ"
        '
        'TxtFDateOpenFact
        '
        Me.TxtFDateOpenFact.AllowPromptAsInput = false
        Me.TxtFDateOpenFact.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtFDateOpenFact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtFDateOpenFact.Location = New System.Drawing.Point(146, 17)
        Me.TxtFDateOpenFact.Mask = "####/##/##"
        Me.TxtFDateOpenFact.Name = "TxtFDateOpenFact"
        Me.TxtFDateOpenFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFDateOpenFact.Size = New System.Drawing.Size(74, 21)
        Me.TxtFDateOpenFact.TabIndex = 63
        Me.TxtFDateOpenFact.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1189, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "%"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtSahm
        '
        Me.TxtSahm.AcceptsReturn = true
        Me.TxtSahm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtSahm.BackColor = System.Drawing.SystemColors.Window
        Me.TxtSahm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSahm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtSahm.Enabled = false
        Me.TxtSahm.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtSahm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtSahm.Location = New System.Drawing.Point(1211, 18)
        Me.TxtSahm.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtSahm.MaxLength = 0
        Me.TxtSahm.Name = "TxtSahm"
        Me.TxtSahm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSahm.Size = New System.Drawing.Size(52, 23)
        Me.TxtSahm.TabIndex = 73
        Me.TxtSahm.Text = "50"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(1268, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "درصد سهم شعبه:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrpDoc
        '
        Me.GrpDoc.Controls.Add(Me.CmdDocIns)
        Me.GrpDoc.Controls.Add(Me.CmdDocDel)
        Me.GrpDoc.Controls.Add(Me.chkAutoDoc)
        Me.GrpDoc.Enabled = false
        Me.GrpDoc.Location = New System.Drawing.Point(231, 68)
        Me.GrpDoc.Name = "GrpDoc"
        Me.GrpDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDoc.Size = New System.Drawing.Size(368, 46)
        Me.GrpDoc.TabIndex = 72
        Me.GrpDoc.TabStop = false
        Me.GrpDoc.Text = "سند حسابداری"
        '
        'CmdDocIns
        '
        Me.CmdDocIns.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocIns.Enabled = false
        Me.CmdDocIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocIns.Image = CType(resources.GetObject("CmdDocIns.Image"),System.Drawing.Image)
        Me.CmdDocIns.Location = New System.Drawing.Point(6, 11)
        Me.CmdDocIns.Name = "CmdDocIns"
        Me.CmdDocIns.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDocIns.Size = New System.Drawing.Size(81, 30)
        Me.CmdDocIns.TabIndex = 6
        Me.CmdDocIns.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdDocIns, "ثبت سند حسابداری")
        Me.CmdDocIns.UseVisualStyleBackColor = false
        '
        'CmdDocDel
        '
        Me.CmdDocDel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocDel.Enabled = false
        Me.CmdDocDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocDel.Image = CType(resources.GetObject("CmdDocDel.Image"),System.Drawing.Image)
        Me.CmdDocDel.Location = New System.Drawing.Point(93, 11)
        Me.CmdDocDel.Name = "CmdDocDel"
        Me.CmdDocDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDocDel.Size = New System.Drawing.Size(81, 30)
        Me.CmdDocDel.TabIndex = 8
        Me.CmdDocDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdDocDel, "حذف سند مالی")
        Me.CmdDocDel.UseVisualStyleBackColor = false
        '
        'chkAutoDoc
        '
        Me.chkAutoDoc.AutoSize = true
        Me.chkAutoDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoDoc.Location = New System.Drawing.Point(213, 20)
        Me.chkAutoDoc.Name = "chkAutoDoc"
        Me.chkAutoDoc.Size = New System.Drawing.Size(132, 17)
        Me.chkAutoDoc.TabIndex = 6
        Me.chkAutoDoc.Text = "اتوماتیک با قابلیت اصلاح"
        Me.chkAutoDoc.UseVisualStyleBackColor = true
        '
        'TxtDoc
        '
        Me.TxtDoc.AcceptsReturn = true
        Me.TxtDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtDoc.BackColor = System.Drawing.Color.Ivory
        Me.TxtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDoc.Enabled = false
        Me.TxtDoc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.TxtDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDoc.Location = New System.Drawing.Point(951, 18)
        Me.TxtDoc.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtDoc.MaxLength = 0
        Me.TxtDoc.Name = "TxtDoc"
        Me.TxtDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDoc.Size = New System.Drawing.Size(88, 23)
        Me.TxtDoc.TabIndex = 70
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1043, 22)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "سند:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FMonth
        '
        Me.FMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.FMonth.BackColor = System.Drawing.Color.Ivory
        Me.FMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FMonth.FormattingEnabled = true
        Me.FMonth.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.FMonth.Location = New System.Drawing.Point(1366, 20)
        Me.FMonth.Name = "FMonth"
        Me.FMonth.Size = New System.Drawing.Size(191, 21)
        Me.FMonth.TabIndex = 68
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(1573, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "ماه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = true
        Me.txtFinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtFinancYear.BackColor = System.Drawing.Color.Ivory
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = false
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(1617, 20)
        Me.txtFinancYear.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(53, 23)
        Me.txtFinancYear.TabIndex = 64
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1673, 24)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "سال:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Options.UseBackColor = true
        Me.LabelControl1.Location = New System.Drawing.Point(910, 22)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl1.TabIndex = 62
        Me.LabelControl1.Text = "شعبه"
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = ""
        Me.ChkComboInv.Location = New System.Drawing.Point(597, 18)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = true
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(307, 22)
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem1.Text = "مهم"
        ToolTipItem1.LeftIndent = 6
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 63
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"),System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(85, 76)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(67, 33)
        Me.CmdSave.TabIndex = 57
        Me.CmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdSave.UseVisualStyleBackColor = true
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"),System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(158, 76)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(67, 33)
        Me.CmdRet.TabIndex = 54
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRet.UseVisualStyleBackColor = true
        '
        'MGrid
        '
        Me.MGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MGrid.Location = New System.Drawing.Point(0, 0)
        Me.MGrid.MainView = Me.GV
        Me.MGrid.Name = "MGrid"
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.GridSale, Me.GridBuy, Me.GridVerify, Me.RepositoryItemMemoExEditCheq})
        Me.MGrid.Size = New System.Drawing.Size(1737, 423)
        Me.MGrid.TabIndex = 192
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.BDesc, Me.BPriceSale_B, Me.BMarginPer, Me.gridBand1})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.TileViewColumn1, Me.TileViewColumn2, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5, Me.TileViewColumn6, Me.TileViewColumn7, Me.TileViewColumn8, Me.TileViewColumn9, Me.TileViewColumn10})
        Me.GV.GridControl = Me.MGrid
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsView.ShowGroupPanel = false
        Me.GV.RowHeight = 30
        Me.GV.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        '
        'BDesc
        '
        Me.BDesc.AppearanceHeader.Options.UseTextOptions = true
        Me.BDesc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BDesc.Caption = "عملیات"
        Me.BDesc.Columns.Add(Me.TileViewColumn1)
        Me.BDesc.Name = "BDesc"
        Me.BDesc.RowCount = 3
        Me.BDesc.VisibleIndex = 0
        Me.BDesc.Width = 556
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.TileViewColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TileViewColumn1.AppearanceCell.Options.UseBackColor = true
        Me.TileViewColumn1.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn1.Caption = "شرح"
        Me.TileViewColumn1.FieldName = "Desc"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn1.OptionsColumn.ShowCaption = false
        Me.TileViewColumn1.Visible = true
        Me.TileViewColumn1.Width = 556
        '
        'BPriceSale_B
        '
        Me.BPriceSale_B.AppearanceHeader.Options.UseTextOptions = true
        Me.BPriceSale_B.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BPriceSale_B.Caption = "فروش"
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn2)
        Me.BPriceSale_B.Columns.Add(Me.TileViewColumn3)
        Me.BPriceSale_B.Name = "BPriceSale_B"
        Me.BPriceSale_B.RowCount = 3
        Me.BPriceSale_B.VisibleIndex = 1
        Me.BPriceSale_B.Width = 261
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn2.AppearanceCell.ForeColor = System.Drawing.Color.Purple
        Me.TileViewColumn2.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn2.AppearanceCell.Options.UseForeColor = true
        Me.TileViewColumn2.Caption = "فروش با نرخ فروش"
        Me.TileViewColumn2.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn2.FieldName = "PriceSale_S"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn2.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn2.Visible = true
        Me.TileViewColumn2.Width = 114
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn3.AppearanceCell.ForeColor = System.Drawing.Color.Purple
        Me.TileViewColumn3.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn3.AppearanceCell.Options.UseForeColor = true
        Me.TileViewColumn3.Caption = "فروش با نرخ خرید"
        Me.TileViewColumn3.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn3.FieldName = "PriceSale_B"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn3.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn3.Visible = true
        Me.TileViewColumn3.Width = 147
        '
        'BMarginPer
        '
        Me.BMarginPer.AppearanceHeader.Options.UseTextOptions = true
        Me.BMarginPer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BMarginPer.Caption = "مارژین"
        Me.BMarginPer.Columns.Add(Me.TileViewColumn4)
        Me.BMarginPer.Columns.Add(Me.TileViewColumn5)
        Me.BMarginPer.Name = "BMarginPer"
        Me.BMarginPer.RowCount = 3
        Me.BMarginPer.VisibleIndex = 2
        Me.BMarginPer.Width = 239
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn4.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.TileViewColumn4.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn4.AppearanceCell.Options.UseForeColor = true
        Me.TileViewColumn4.Caption = "مارژین"
        Me.TileViewColumn4.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn4.FieldName = "Margin"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn4.OptionsEditForm.Caption = "مارژین"
        Me.TileViewColumn4.ShowUnboundExpressionMenu = true
        Me.TileViewColumn4.Visible = true
        Me.TileViewColumn4.Width = 107
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn5.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn5.Caption = "درصد مارژین"
        Me.TileViewColumn5.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn5.FieldName = "MarginPer"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn5.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.TileViewColumn5.Visible = true
        Me.TileViewColumn5.Width = 132
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = true
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "ضمائم"
        Me.gridBand1.Columns.Add(Me.TileViewColumn6)
        Me.gridBand1.Columns.Add(Me.TileViewColumn7)
        Me.gridBand1.Columns.Add(Me.TileViewColumn8)
        Me.gridBand1.Columns.Add(Me.TileViewColumn9)
        Me.gridBand1.Columns.Add(Me.TileViewColumn10)
        Me.gridBand1.MinWidth = 30
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.RowCount = 3
        Me.gridBand1.VisibleIndex = 3
        Me.gridBand1.Width = 690
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn6.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn6.AppearanceCell.Options.UseTextOptions = true
        Me.TileViewColumn6.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.TileViewColumn6.Caption = "چکها"
        Me.TileViewColumn6.ColumnEdit = Me.RepositoryItemMemoExEditCheq
        Me.TileViewColumn6.CustomizationCaption = "نمایش چکها"
        Me.TileViewColumn6.FieldName = "Cheqs"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn6.OptionsColumn.ReadOnly = true
        Me.TileViewColumn6.OptionsEditForm.Caption = "چکها"
        Me.TileViewColumn6.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn6.Visible = true
        Me.TileViewColumn6.Width = 138
        '
        'RepositoryItemMemoExEditCheq
        '
        Me.RepositoryItemMemoExEditCheq.Appearance.Options.UseTextOptions = true
        Me.RepositoryItemMemoExEditCheq.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.RepositoryItemMemoExEditCheq.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "بستن", -1, true, true, false, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemMemoExEditCheq.LookAndFeel.SkinName = "Office 2016 Colorful"
        Me.RepositoryItemMemoExEditCheq.MaxLength = 6000
        Me.RepositoryItemMemoExEditCheq.Name = "RepositoryItemMemoExEditCheq"
        Me.RepositoryItemMemoExEditCheq.PopupFormMinSize = New System.Drawing.Size(200, 200)
        Me.RepositoryItemMemoExEditCheq.PopupFormSize = New System.Drawing.Size(300, 300)
        Me.RepositoryItemMemoExEditCheq.SuppressMouseEventOnOuterMouseClick = true
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn7.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn7.AppearanceCell.Options.UseTextOptions = true
        Me.TileViewColumn7.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.TileViewColumn7.Caption = "فاکتورها"
        Me.TileViewColumn7.ColumnEdit = Me.RepositoryItemMemoExEditCheq
        Me.TileViewColumn7.CustomizationCaption = "نمایش فاکتورها"
        Me.TileViewColumn7.FieldName = "Facts"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.OptionsColumn.AllowSize = false
        Me.TileViewColumn7.OptionsColumn.ReadOnly = true
        Me.TileViewColumn7.OptionsEditForm.Caption = "فاکتورها"
        Me.TileViewColumn7.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn7.Visible = true
        Me.TileViewColumn7.Width = 138
        '
        'TileViewColumn8
        '
        Me.TileViewColumn8.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn8.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn8.Caption = "پرسنل"
        Me.TileViewColumn8.ColumnEdit = Me.RepositoryItemMemoExEditCheq
        Me.TileViewColumn8.CustomizationCaption = "نمایش پرسنل"
        Me.TileViewColumn8.FieldName = "PCodes"
        Me.TileViewColumn8.Name = "TileViewColumn8"
        Me.TileViewColumn8.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn8.OptionsColumn.ReadOnly = true
        Me.TileViewColumn8.OptionsEditForm.Caption = "پرسنل"
        Me.TileViewColumn8.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn8.Visible = true
        Me.TileViewColumn8.Width = 138
        '
        'TileViewColumn9
        '
        Me.TileViewColumn9.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.TileViewColumn9.AppearanceCell.Options.UseFont = true
        Me.TileViewColumn9.Caption = "هزینه ها"
        Me.TileViewColumn9.ColumnEdit = Me.RepositoryItemMemoExEditCheq
        Me.TileViewColumn9.CustomizationCaption = "نمایش هزینه ها"
        Me.TileViewColumn9.FieldName = "Costs"
        Me.TileViewColumn9.Name = "TileViewColumn9"
        Me.TileViewColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn9.OptionsColumn.ReadOnly = true
        Me.TileViewColumn9.OptionsEditForm.Caption = "هزینه ها"
        Me.TileViewColumn9.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn9.Visible = true
        Me.TileViewColumn9.Width = 138
        '
        'TileViewColumn10
        '
        Me.TileViewColumn10.Caption = "اسناد"
        Me.TileViewColumn10.ColumnEdit = Me.RepositoryItemMemoExEditCheq
        Me.TileViewColumn10.CustomizationCaption = "نمایش اسناد"
        Me.TileViewColumn10.FieldName = "Docs"
        Me.TileViewColumn10.Name = "TileViewColumn10"
        Me.TileViewColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn10.OptionsColumn.ReadOnly = true
        Me.TileViewColumn10.OptionsEditForm.Caption = "نمایش اسناد"
        Me.TileViewColumn10.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn10.Visible = true
        Me.TileViewColumn10.Width = 138
        '
        'GridSale
        '
        Me.GridSale.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.GridSale.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.GridSale.Name = "GridSale"
        Me.GridSale.NullText = "[مقدار خالی ..]"
        Me.GridSale.PopupView = Me.GridsaleLookUp
        Me.GridSale.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.GridSale.SuppressMouseEventOnOuterMouseClick = true
        Me.GridSale.ValidateOnEnterKey = true
        '
        'GridsaleLookUp
        '
        Me.GridsaleLookUp.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridsaleLookUp.Name = "GridsaleLookUp"
        Me.GridsaleLookUp.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridsaleLookUp.OptionsView.ShowGroupPanel = false
        '
        'GridBuy
        '
        Me.GridBuy.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.GridBuy.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.GridBuy.Name = "GridBuy"
        Me.GridBuy.NullText = "[مقدار خالی ..]"
        Me.GridBuy.PopupView = Me.GridBuyLookUp
        Me.GridBuy.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.GridBuy.SuppressMouseEventOnOuterMouseClick = true
        Me.GridBuy.ValidateOnEnterKey = true
        '
        'GridBuyLookUp
        '
        Me.GridBuyLookUp.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridBuyLookUp.GroupPanelText = "جمع"
        Me.GridBuyLookUp.Name = "GridBuyLookUp"
        Me.GridBuyLookUp.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridBuyLookUp.OptionsView.ShowGroupPanel = false
        '
        'GridVerify
        '
        Me.GridVerify.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.GridVerify.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.GridVerify.Name = "GridVerify"
        Me.GridVerify.NullText = "[مقدار خالی ..]"
        Me.GridVerify.PopupView = Me.GridBuyLookUp
        Me.GridVerify.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.GridVerify.SuppressMouseEventOnOuterMouseClick = true
        Me.GridVerify.ValidateOnEnterKey = true
        '
        'GridVerifyLookUp
        '
        Me.GridVerifyLookUp.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridVerifyLookUp.GroupPanelText = "جمع"
        Me.GridVerifyLookUp.Name = "GridVerifyLookUp"
        Me.GridVerifyLookUp.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridVerifyLookUp.OptionsView.ShowGroupPanel = false
        '
        'ContainerEdit
        '
        Me.ContainerEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.ContainerEdit.CloseOnLostFocus = false
        Me.ContainerEdit.CloseOnOuterMouseClick = false
        Me.ContainerEdit.ExportMode = DevExpress.XtraEditors.Repository.ExportMode.Value
        Me.ContainerEdit.Name = "ContainerEdit"
        Me.ContainerEdit.PopupControl = Me.ContainerControl
        Me.ContainerEdit.PopupFormMinSize = New System.Drawing.Size(700, 400)
        Me.ContainerEdit.PopupFormSize = New System.Drawing.Size(900, 500)
        Me.ContainerEdit.SuppressMouseEventOnOuterMouseClick = true
        '
        'ContainerControl
        '
        Me.ContainerControl.Location = New System.Drawing.Point(132, 137)
        Me.ContainerControl.MaximumSize = New System.Drawing.Size(900, 500)
        Me.ContainerControl.MinimumSize = New System.Drawing.Size(700, 400)
        Me.ContainerControl.Name = "ContainerControl"
        Me.ContainerControl.Size = New System.Drawing.Size(700, 400)
        Me.ContainerControl.TabIndex = 193
        '
        'GridContains
        '
        Me.GridContains.Location = New System.Drawing.Point(404, 161)
        Me.GridContains.MainView = Me.GridViewContains
        Me.GridContains.Name = "GridContains"
        Me.GridContains.Size = New System.Drawing.Size(400, 200)
        Me.GridContains.TabIndex = 195
        Me.GridContains.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewContains})
        '
        'GridViewContains
        '
        Me.GridViewContains.GridControl = Me.GridContains
        Me.GridViewContains.Name = "GridViewContains"
        Me.GridViewContains.OptionsView.ShowGroupPanel = false
        '
        'frmCalcporsant
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.Appearance.Options.UseBackColor = true
        Me.Appearance.Options.UseFont = true
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(1737, 543)
        Me.Controls.Add(Me.GridContains)
        Me.Controls.Add(Me.MGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ContainerControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.Name = "frmCalcporsant"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = true
        Me.ShowInTaskbar = false
        Me.Text = "پورسانت شعب"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GrpDoc.ResumeLayout(false)
        Me.GrpDoc.PerformLayout
        CType(Me.ChkComboInv.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.MGrid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GV,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RepositoryItemMemoExEditCheq,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridSale,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridsaleLookUp,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridBuy,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridBuyLookUp,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridVerify,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridVerifyLookUp,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ContainerEdit,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ContainerControl,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridContains,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridViewContains,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
End Class
End Namespace
