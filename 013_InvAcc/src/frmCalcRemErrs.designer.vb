<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcRemErrs
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents _Command1_0 As System.Windows.Forms.Button
    Public WithEvents _Command1_1 As System.Windows.Forms.Button
	Public WithEvents _Command1_2 As System.Windows.Forms.Button
    Public WithEvents _Command1_3 As System.Windows.Forms.Button
	Public WithEvents _Command1_4 As System.Windows.Forms.Button
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcRemErrs))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkComboGood = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._Command1_0 = New System.Windows.Forms.Button()
        Me._Command1_1 = New System.Windows.Forms.Button()
        Me._Command1_2 = New System.Windows.Forms.Button()
        Me._Command1_3 = New System.Windows.Forms.Button()
        Me._Command1_4 = New System.Windows.Forms.Button()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.cmbCatCode = New System.Windows.Forms.ComboBox()
        Me.txtCatCode = New System.Windows.Forms.TextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.mseToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SkinlblToDate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._chkForm_1 = New System.Windows.Forms.CheckBox()
        Me._chkForm_0 = New System.Windows.Forms.CheckBox()
        Me.RadSelDocType = New DevExpress.XtraEditors.RadioGroup()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkForm = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        CType(Me.ChkComboGood.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkComboGood
        '
        Me.ChkComboGood.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboGood.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComboGood.EditValue = "انتخاب کالاها"
        Me.ChkComboGood.Location = New System.Drawing.Point(373, 29)
        Me.ChkComboGood.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkComboGood.Name = "ChkComboGood"
        Me.ChkComboGood.Properties.AllowMultiSelect = True
        Me.ChkComboGood.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboGood.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.ChkComboGood.Properties.Appearance.Options.UseBackColor = True
        Me.ChkComboGood.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboGood.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.ChkComboGood.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None)
        Me.ChkComboGood.Properties.DisplayMember = "GoodName"
        Me.ChkComboGood.Properties.DropDownRows = 15
        Me.ChkComboGood.Properties.IncrementalSearch = True
        Me.ChkComboGood.Properties.SelectAllItemCaption = "(انتخاب کلیه کالاها)"
        Me.ChkComboGood.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboGood.Properties.ValueMember = "GoodCode"
        Me.ChkComboGood.Size = New System.Drawing.Size(494, 22)
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem1.Text = "مهم"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "می توانید به صورت جمعی چندین کالا را حهت قیمت گذاری انتخاب کنید"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboGood.SuperTip = SuperToolTip1
        Me.ChkComboGood.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.ChkComboGood, "می توانید به صورت جمعی چندین کالا را حهت قیمت گذاری انتخاب کنید")
        Me.ChkComboGood.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboGood.ToolTipTitle = "انتحاب جمعی کالاها"
        '
        '_Command1_0
        '
        Me._Command1_0.AutoSize = True
        Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_0.Image = CType(resources.GetObject("_Command1_0.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_0, CType(0, Short))
        Me._Command1_0.Location = New System.Drawing.Point(11, 9)
        Me._Command1_0.Margin = New System.Windows.Forms.Padding(2)
        Me._Command1_0.Name = "_Command1_0"
        Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_0.Size = New System.Drawing.Size(74, 30)
        Me._Command1_0.TabIndex = 5
        Me._Command1_0.Text = "خروج"
        Me._Command1_0.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_0.UseVisualStyleBackColor = False
        '
        '_Command1_1
        '
        Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_1.Image = CType(resources.GetObject("_Command1_1.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_1, CType(1, Short))
        Me._Command1_1.Location = New System.Drawing.Point(89, 9)
        Me._Command1_1.Margin = New System.Windows.Forms.Padding(2)
        Me._Command1_1.Name = "_Command1_1"
        Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_1.Size = New System.Drawing.Size(74, 30)
        Me._Command1_1.TabIndex = 4
        Me._Command1_1.Text = "ثبت"
        Me._Command1_1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._Command1_1.UseVisualStyleBackColor = False
        '
        '_Command1_2
        '
        Me._Command1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_2.Image = CType(resources.GetObject("_Command1_2.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_2, CType(2, Short))
        Me._Command1_2.Location = New System.Drawing.Point(26, 17)
        Me._Command1_2.Margin = New System.Windows.Forms.Padding(2)
        Me._Command1_2.Name = "_Command1_2"
        Me._Command1_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_2.Size = New System.Drawing.Size(74, 30)
        Me._Command1_2.TabIndex = 3
        Me._Command1_2.Text = "بازيابي"
        Me._Command1_2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_2.UseVisualStyleBackColor = False
        '
        '_Command1_3
        '
        Me._Command1_3.AutoSize = True
        Me._Command1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_3.Image = CType(resources.GetObject("_Command1_3.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_3, CType(3, Short))
        Me._Command1_3.Location = New System.Drawing.Point(206, 7)
        Me._Command1_3.Margin = New System.Windows.Forms.Padding(2)
        Me._Command1_3.Name = "_Command1_3"
        Me._Command1_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_3.Size = New System.Drawing.Size(50, 24)
        Me._Command1_3.TabIndex = 2
        Me._Command1_3.Text = "جديد"
        Me._Command1_3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_3.UseVisualStyleBackColor = False
        Me._Command1_3.Visible = False
        '
        '_Command1_4
        '
        Me._Command1_4.AutoSize = True
        Me._Command1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_4.Image = CType(resources.GetObject("_Command1_4.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_4, CType(4, Short))
        Me._Command1_4.Location = New System.Drawing.Point(214, 12)
        Me._Command1_4.Margin = New System.Windows.Forms.Padding(2)
        Me._Command1_4.Name = "_Command1_4"
        Me._Command1_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_4.Size = New System.Drawing.Size(51, 24)
        Me._Command1_4.TabIndex = 1
        Me._Command1_4.Text = "حذف"
        Me._Command1_4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_4.UseVisualStyleBackColor = False
        Me._Command1_4.Visible = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(124, 43)
        Me.Report1.Margin = New System.Windows.Forms.Padding(2)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 6
        '
        'fgList
        '
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Raised
        Me.fgList.Cols = 18
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.FixedCols = 0
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 0)
        Me.fgList.Margin = New System.Windows.Forms.Padding(2)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(1274, 270)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 7
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me._chkForm_1)
        Me.SplitContainer1.Panel2.Controls.Add(Me._chkForm_0)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadSelDocType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_0)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Report1)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_4)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_3)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1274, 422)
        Me.SplitContainer1.SplitterDistance = 336
        Me.SplitContainer1.TabIndex = 8
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ChkComboGood)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmbCatCode)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtCatCode)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtFinancYear)
        Me.SplitContainer2.Panel1.Controls.Add(Me.mseToDate)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SkinlblToDate)
        Me.SplitContainer2.Panel1.Controls.Add(Me._Command1_2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.fgList)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(1274, 336)
        Me.SplitContainer2.SplitterDistance = 63
        Me.SplitContainer2.SplitterWidth = 3
        Me.SplitContainer2.TabIndex = 8
        '
        'cmbCatCode
        '
        Me.cmbCatCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCatCode.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbCatCode.DisplayMember = "CatName"
        Me.cmbCatCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbCatCode.FormattingEnabled = True
        Me.cmbCatCode.Location = New System.Drawing.Point(942, 31)
        Me.cmbCatCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbCatCode.Name = "cmbCatCode"
        Me.cmbCatCode.Size = New System.Drawing.Size(209, 21)
        Me.cmbCatCode.TabIndex = 40
        Me.cmbCatCode.ValueMember = "CatCode"
        '
        'txtCatCode
        '
        Me.txtCatCode.AcceptsReturn = True
        Me.txtCatCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCatCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCatCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCatCode.Location = New System.Drawing.Point(1154, 31)
        Me.txtCatCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCatCode.MaxLength = 0
        Me.txtCatCode.Name = "txtCatCode"
        Me.txtCatCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCatCode.Size = New System.Drawing.Size(49, 21)
        Me.txtCatCode.TabIndex = 34
        Me.txtCatCode.TabStop = False
        Me.txtCatCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(1110, 7)
        Me.txtFinancYear.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFinancYear.MaxLength = 4
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.ReadOnly = True
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(80, 21)
        Me.txtFinancYear.TabIndex = 33
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mseToDate
        '
        Me.mseToDate.AllowPromptAsInput = False
        Me.mseToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseToDate.BackColor = System.Drawing.SystemColors.Info
        Me.mseToDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseToDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseToDate.Location = New System.Drawing.Point(777, 6)
        Me.mseToDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mseToDate.Mask = "####/##/##"
        Me.mseToDate.Name = "mseToDate"
        Me.mseToDate.Size = New System.Drawing.Size(90, 21)
        Me.mseToDate.TabIndex = 35
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(876, 33)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(62, 17)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = ":کد کالا"
        '
        'SkinlblToDate
        '
        Me.SkinlblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SkinlblToDate.BackColor = System.Drawing.Color.Transparent
        Me.SkinlblToDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.SkinlblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SkinlblToDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblToDate.Location = New System.Drawing.Point(876, 11)
        Me.SkinlblToDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SkinlblToDate.Name = "SkinlblToDate"
        Me.SkinlblToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SkinlblToDate.Size = New System.Drawing.Size(46, 14)
        Me.SkinlblToDate.TabIndex = 38
        Me.SkinlblToDate.Text = ":تاتاريخ"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(1217, 33)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(56, 14)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = " :طبقه کالا"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1194, 10)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(71, 14)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = " :سال مالي"
        '
        '_chkForm_1
        '
        Me._chkForm_1.BackColor = System.Drawing.Color.Transparent
        Me._chkForm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkForm_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._chkForm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkForm.SetIndex(Me._chkForm_1, CType(1, Short))
        Me._chkForm_1.Location = New System.Drawing.Point(634, 43)
        Me._chkForm_1.Name = "_chkForm_1"
        Me._chkForm_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._chkForm_1.Size = New System.Drawing.Size(113, 21)
        Me._chkForm_1.TabIndex = 10
        Me._chkForm_1.Text = " رفع انتخاب همه"
        Me._chkForm_1.UseVisualStyleBackColor = False
        '
        '_chkForm_0
        '
        Me._chkForm_0.BackColor = System.Drawing.Color.Transparent
        Me._chkForm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkForm_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._chkForm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkForm.SetIndex(Me._chkForm_0, CType(0, Short))
        Me._chkForm_0.Location = New System.Drawing.Point(654, 18)
        Me._chkForm_0.Name = "_chkForm_0"
        Me._chkForm_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._chkForm_0.Size = New System.Drawing.Size(93, 21)
        Me._chkForm_0.TabIndex = 9
        Me._chkForm_0.Text = "انتخاب همه"
        Me._chkForm_0.UseVisualStyleBackColor = False
        '
        'RadSelDocType
        '
        Me.RadSelDocType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadSelDocType.AutoSizeInLayoutControl = True
        Me.RadSelDocType.Location = New System.Drawing.Point(245, 9)
        Me.RadSelDocType.Margin = New System.Windows.Forms.Padding(2)
        Me.RadSelDocType.Name = "RadSelDocType"
        Me.RadSelDocType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadSelDocType.Properties.Appearance.Options.UseBackColor = True
        Me.RadSelDocType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadSelDocType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "رفع کاردکس منفی بر اساس مقدار(تعداد تغییرات کمتر)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "رفع کاردکس منفی بر اساس نزدیکترین تاریخ")})
        Me.RadSelDocType.Size = New System.Drawing.Size(295, 56)
        Me.RadSelDocType.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(844, 2)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 71)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1269, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "توجه:"
        '
        'frmCalcRemErrs
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1274, 422)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(137, 130)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalcRemErrs"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " رفع اشکال موارد قبل از قیمت گذاری کالا..."
        CType(Me.ChkComboGood.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadSelDocType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Private WithEvents ChkComboGood As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cmbCatCode As System.Windows.Forms.ComboBox
    Public WithEvents txtCatCode As System.Windows.Forms.TextBox
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents mseToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents SkinlblToDate As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _chkForm_1 As System.Windows.Forms.CheckBox
    Public WithEvents chkForm As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents _chkForm_0 As System.Windows.Forms.CheckBox
#End Region
End Class
