Partial Class frmInvVerify_Ins2
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvVerify_Ins2))
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdPost = New System.Windows.Forms.Button()
        Me.CmdFilter = New System.Windows.Forms.Button()
        Me.CmdFilterRem = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.ImpExcel = New System.Windows.Forms.Button()
        Me.cmbInvCode = New System.Windows.Forms.ComboBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.Month_Renamed = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GoodCategory = New System.Windows.Forms.ComboBox()
        Me.txtFTag = New System.Windows.Forms.TextBox()
        Me.txtETag = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.rptPreview = New AxCrystal.AxCrystalReport()
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.adcInvVerifySource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.chkShowAll = New System.Windows.Forms.CheckBox()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.GrpLockedGrid = New System.Windows.Forms.GroupBox()
        Me.TxtLimit = New System.Windows.Forms.TextBox()
        Me.ChkCollapseGood = New System.Windows.Forms.CheckBox()
        Me.ChkGoodCode = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RadLock = New DevExpress.XtraEditors.RadioGroup()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GrpAmount1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtA1Diff = New System.Windows.Forms.TextBox()
        Me.GrpAmount3 = New System.Windows.Forms.GroupBox()
        Me.ChkAmount3 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtA3Diff = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RadAndOrType = New DevExpress.XtraEditors.RadioGroup()
        Me.GrpAmount2 = New System.Windows.Forms.GroupBox()
        Me.RadAmount2 = New DevExpress.XtraEditors.RadioGroup()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtA2Diff = New System.Windows.Forms.TextBox()
        Me.GrpFilter = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.rptPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcInvVerifySource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GrpLockedGrid.SuspendLayout()
        CType(Me.RadLock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GrpAmount1.SuspendLayout()
        Me.GrpAmount3.SuspendLayout()
        CType(Me.ChkAmount3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadAndOrType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAmount2.SuspendLayout()
        CType(Me.RadAmount2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'fgList
        '
        Me.fgList.AllowFiltering = True
        Me.fgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.fgList.BackColorSel = System.Drawing.Color.LightSteelBlue
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 21
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.ForeColorSel = System.Drawing.Color.LightGreen
        Me.fgList.GridColor = System.Drawing.Color.Maroon
        Me.fgList.GridColorFixed = System.Drawing.Color.Salmon
        Me.fgList.Location = New System.Drawing.Point(2, 16)
        Me.fgList.Margin = New System.Windows.Forms.Padding(2)
        Me.fgList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.fgList.Size = New System.Drawing.Size(999, 261)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabBehavior = C1.Win.C1FlexGrid.Classic.TabBehaviorSettings.flexTabCells
        Me.fgList.TabIndex = 8
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(190, 94)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPrint.Size = New System.Drawing.Size(57, 28)
        Me.cmdPrint.TabIndex = 20
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "چاپ مرتبه شمارش")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(251, 94)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(57, 28)
        Me.Command1.TabIndex = 6
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Command1, "بازيابي اطلاعات")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(11, 14)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(57, 27)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "خروج")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdPost
        '
        Me.cmdPost.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPost.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPost.Image = CType(resources.GetObject("cmdPost.Image"), System.Drawing.Image)
        Me.cmdPost.Location = New System.Drawing.Point(77, 14)
        Me.cmdPost.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPost.Size = New System.Drawing.Size(57, 27)
        Me.cmdPost.TabIndex = 8
        Me.cmdPost.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdPost, "ثبت ")
        Me.cmdPost.UseVisualStyleBackColor = False
        '
        'CmdFilter
        '
        Me.CmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFilter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFilter.Image = CType(resources.GetObject("CmdFilter.Image"), System.Drawing.Image)
        Me.CmdFilter.Location = New System.Drawing.Point(4, 30)
        Me.CmdFilter.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdFilter.Name = "CmdFilter"
        Me.CmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdFilter.Size = New System.Drawing.Size(38, 24)
        Me.CmdFilter.TabIndex = 25
        Me.CmdFilter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdFilter, "محدود کردن نمایش اطلاعات")
        Me.CmdFilter.UseVisualStyleBackColor = False
        '
        'CmdFilterRem
        '
        Me.CmdFilterRem.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFilterRem.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFilterRem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdFilterRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFilterRem.Image = CType(resources.GetObject("CmdFilterRem.Image"), System.Drawing.Image)
        Me.CmdFilterRem.Location = New System.Drawing.Point(4, 63)
        Me.CmdFilterRem.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdFilterRem.Name = "CmdFilterRem"
        Me.CmdFilterRem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdFilterRem.Size = New System.Drawing.Size(38, 24)
        Me.CmdFilterRem.TabIndex = 33
        Me.CmdFilterRem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdFilterRem, "نمایش کلیه اطالاعات")
        Me.CmdFilterRem.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(65, 94)
        Me.ExpExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(57, 28)
        Me.ExpExcel.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل برای ورود اطلاعات غیر بر خط")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'ImpExcel
        '
        Me.ImpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ImpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ImpExcel.Image = CType(resources.GetObject("ImpExcel.Image"), System.Drawing.Image)
        Me.ImpExcel.Location = New System.Drawing.Point(4, 94)
        Me.ImpExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.ImpExcel.Name = "ImpExcel"
        Me.ImpExcel.Size = New System.Drawing.Size(57, 28)
        Me.ImpExcel.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.ImpExcel, "خواندن از فایل اکسل طبق فرمت ساخته شده توسط سیستم")
        Me.ImpExcel.UseVisualStyleBackColor = False
        '
        'cmbInvCode
        '
        Me.cmbInvCode.DisplayMember = "InvName"
        Me.cmbInvCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbInvCode.FormattingEnabled = True
        Me.cmbInvCode.Location = New System.Drawing.Point(168, 16)
        Me.cmbInvCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbInvCode.Name = "cmbInvCode"
        Me.cmbInvCode.Size = New System.Drawing.Size(108, 22)
        Me.cmbInvCode.TabIndex = 24
        Me.cmbInvCode.ValueMember = "InvCode"
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Control
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(11, 14)
        Me.txtFinancYear.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(104, 23)
        Me.txtFinancYear.TabIndex = 17
        '
        'Month_Renamed
        '
        Me.Month_Renamed.BackColor = System.Drawing.SystemColors.Window
        Me.Month_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Month_Renamed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Month_Renamed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Month_Renamed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Month_Renamed.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.Month_Renamed.Location = New System.Drawing.Point(11, 40)
        Me.Month_Renamed.Margin = New System.Windows.Forms.Padding(2)
        Me.Month_Renamed.Name = "Month_Renamed"
        Me.Month_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Month_Renamed.Size = New System.Drawing.Size(104, 24)
        Me.Month_Renamed.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(119, 45)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "ماه:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(119, 17)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "سال:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(280, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "انبار:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GoodCategory
        '
        Me.GoodCategory.DisplayMember = "catName"
        Me.GoodCategory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodCategory.FormattingEnabled = True
        Me.GoodCategory.Location = New System.Drawing.Point(167, 39)
        Me.GoodCategory.Margin = New System.Windows.Forms.Padding(2)
        Me.GoodCategory.Name = "GoodCategory"
        Me.GoodCategory.Size = New System.Drawing.Size(109, 21)
        Me.GoodCategory.TabIndex = 27
        Me.GoodCategory.ValueMember = "catCode"
        '
        'txtFTag
        '
        Me.txtFTag.AcceptsReturn = True
        Me.txtFTag.BackColor = System.Drawing.SystemColors.Window
        Me.txtFTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFTag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFTag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFTag.Location = New System.Drawing.Point(168, 64)
        Me.txtFTag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFTag.MaxLength = 10
        Me.txtFTag.Name = "txtFTag"
        Me.txtFTag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFTag.Size = New System.Drawing.Size(59, 21)
        Me.txtFTag.TabIndex = 3
        Me.txtFTag.Tag = "1"
        Me.txtFTag.Text = "1"
        '
        'txtETag
        '
        Me.txtETag.AcceptsReturn = True
        Me.txtETag.BackColor = System.Drawing.SystemColors.Window
        Me.txtETag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtETag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtETag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtETag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtETag.Location = New System.Drawing.Point(11, 67)
        Me.txtETag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtETag.MaxLength = 8
        Me.txtETag.Name = "txtETag"
        Me.txtETag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtETag.Size = New System.Drawing.Size(104, 21)
        Me.txtETag.TabIndex = 4
        Me.txtETag.Text = "99999999"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(119, 70)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "تا:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(231, 68)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "محدوده تگ  از:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(280, 43)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "طبقه:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.fgList)
        Me.Frame3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(2)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(1003, 279)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        '
        'rptPreview
        '
        Me.rptPreview.Enabled = True
        Me.rptPreview.Location = New System.Drawing.Point(-75, 16)
        Me.rptPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.rptPreview.Name = "rptPreview"
        Me.rptPreview.OcxState = CType(resources.GetObject("rptPreview.OcxState"), System.Windows.Forms.AxHost.State)
        Me.rptPreview.Size = New System.Drawing.Size(28, 28)
        Me.rptPreview.TabIndex = 20
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rptPreview)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1003, 491)
        Me.SplitContainer1.SplitterDistance = 330
        Me.SplitContainer1.TabIndex = 30
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Frame3)
        Me.SplitContainer3.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Frame5)
        Me.SplitContainer3.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer3.Size = New System.Drawing.Size(1003, 330)
        Me.SplitContainer3.SplitterDistance = 279
        Me.SplitContainer3.SplitterWidth = 3
        Me.SplitContainer3.TabIndex = 5
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.chkShowAll)
        Me.Frame5.Controls.Add(Me.ToggleSwitch1)
        Me.Frame5.Controls.Add(Me.cmdPost)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Controls.Add(Me.cmdCancel)
        Me.Frame5.Controls.Add(Me.txtGoodName)
        Me.Frame5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame5.Location = New System.Drawing.Point(0, 0)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(2)
        Me.Frame5.Size = New System.Drawing.Size(1003, 48)
        Me.Frame5.TabIndex = 3
        Me.Frame5.TabStop = False
        '
        'chkShowAll
        '
        Me.chkShowAll.AutoSize = True
        Me.chkShowAll.BackColor = System.Drawing.Color.Transparent
        Me.chkShowAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowAll.Location = New System.Drawing.Point(221, 20)
        Me.chkShowAll.Margin = New System.Windows.Forms.Padding(2)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkShowAll.Size = New System.Drawing.Size(87, 17)
        Me.chkShowAll.TabIndex = 5
        Me.chkShowAll.Text = "نمايش همه"
        Me.chkShowAll.UseVisualStyleBackColor = False
        Me.chkShowAll.Visible = False
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.AutoSizeInLayoutControl = True
        Me.ToggleSwitch1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToggleSwitch1.Location = New System.Drawing.Point(828, 11)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(2)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToggleSwitch1.Properties.Appearance.Options.UseFont = True
        Me.ToggleSwitch1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ToggleSwitch1.Properties.OffText = "  نمایش فیلتر"
        Me.ToggleSwitch1.Properties.OnText = "  بستن فیلتر"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(164, 26)
        Me.ToggleSwitch1.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(651, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "شرح كالا:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.SystemColors.Menu
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGoodName.Location = New System.Drawing.Point(360, 15)
        Me.txtGoodName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGoodName.MaxLength = 0
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodName.Size = New System.Drawing.Size(287, 21)
        Me.txtGoodName.TabIndex = 15
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGoodName.Visible = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GrpLockedGrid)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(1003, 157)
        Me.SplitContainer2.SplitterDistance = 175
        Me.SplitContainer2.SplitterWidth = 3
        Me.SplitContainer2.TabIndex = 25
        '
        'GrpLockedGrid
        '
        Me.GrpLockedGrid.Controls.Add(Me.TxtLimit)
        Me.GrpLockedGrid.Controls.Add(Me.ChkCollapseGood)
        Me.GrpLockedGrid.Controls.Add(Me.CmdFilterRem)
        Me.GrpLockedGrid.Controls.Add(Me.ChkGoodCode)
        Me.GrpLockedGrid.Controls.Add(Me.Label9)
        Me.GrpLockedGrid.Controls.Add(Me.CmdFilter)
        Me.GrpLockedGrid.Controls.Add(Me.RadLock)
        Me.GrpLockedGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpLockedGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpLockedGrid.Location = New System.Drawing.Point(0, 0)
        Me.GrpLockedGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpLockedGrid.Name = "GrpLockedGrid"
        Me.GrpLockedGrid.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpLockedGrid.Size = New System.Drawing.Size(175, 157)
        Me.GrpLockedGrid.TabIndex = 21
        Me.GrpLockedGrid.TabStop = False
        Me.GrpLockedGrid.Text = "ورود اطلاعات"
        '
        'TxtLimit
        '
        Me.TxtLimit.AcceptsReturn = True
        Me.TxtLimit.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLimit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtLimit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtLimit.Location = New System.Drawing.Point(4, 130)
        Me.TxtLimit.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtLimit.MaxLength = 10
        Me.TxtLimit.Name = "TxtLimit"
        Me.TxtLimit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLimit.Size = New System.Drawing.Size(38, 21)
        Me.TxtLimit.TabIndex = 4
        Me.TxtLimit.Tag = "1"
        Me.TxtLimit.Text = "0"
        '
        'ChkCollapseGood
        '
        Me.ChkCollapseGood.AutoSize = True
        Me.ChkCollapseGood.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkCollapseGood.Location = New System.Drawing.Point(130, 115)
        Me.ChkCollapseGood.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkCollapseGood.Name = "ChkCollapseGood"
        Me.ChkCollapseGood.Size = New System.Drawing.Size(41, 18)
        Me.ChkCollapseGood.TabIndex = 32
        Me.ChkCollapseGood.Text = "جمع"
        Me.ChkCollapseGood.UseVisualStyleBackColor = True
        '
        'ChkGoodCode
        '
        Me.ChkGoodCode.AutoSize = True
        Me.ChkGoodCode.BackColor = System.Drawing.Color.Transparent
        Me.ChkGoodCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkGoodCode.Location = New System.Drawing.Point(76, 15)
        Me.ChkGoodCode.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkGoodCode.Name = "ChkGoodCode"
        Me.ChkGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGoodCode.Size = New System.Drawing.Size(95, 17)
        Me.ChkGoodCode.TabIndex = 29
        Me.ChkGoodCode.Text = "بر اساس کالا"
        Me.ChkGoodCode.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(54, 135)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(117, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "حداقل موجودی تعدادی:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RadLock
        '
        Me.RadLock.EditValue = CType(0, Byte)
        Me.RadLock.EnterMoveNextControl = True
        Me.RadLock.Location = New System.Drawing.Point(48, 36)
        Me.RadLock.Margin = New System.Windows.Forms.Padding(2)
        Me.RadLock.Name = "RadLock"
        Me.RadLock.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadLock.Properties.Appearance.Options.UseBackColor = True
        Me.RadLock.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.RadLock.Properties.Columns = 1
        Me.RadLock.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Byte), "عادی"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "شمارش  اول"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Byte), "شمارش  دوم"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Byte), "شمارش سوم")})
        Me.RadLock.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadLock.Size = New System.Drawing.Size(123, 75)
        Me.RadLock.TabIndex = 0
        Me.RadLock.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer4.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.GrpFilter)
        Me.SplitContainer4.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer4.Size = New System.Drawing.Size(825, 157)
        Me.SplitContainer4.SplitterDistance = 504
        Me.SplitContainer4.SplitterWidth = 3
        Me.SplitContainer4.TabIndex = 23
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(504, 157)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(2, 16)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(500, 139)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "محدودیت نمایش شمارش ها"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.10484!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.49194!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.08237!))
        Me.TableLayoutPanel1.Controls.Add(Me.GrpAmount1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GrpAmount3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GrpAmount2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(496, 121)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'GrpAmount1
        '
        Me.GrpAmount1.Controls.Add(Me.Label13)
        Me.GrpAmount1.Controls.Add(Me.TxtA1Diff)
        Me.GrpAmount1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpAmount1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpAmount1.Location = New System.Drawing.Point(433, 2)
        Me.GrpAmount1.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpAmount1.Name = "GrpAmount1"
        Me.GrpAmount1.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpAmount1.Size = New System.Drawing.Size(61, 117)
        Me.GrpAmount1.TabIndex = 27
        Me.GrpAmount1.TabStop = False
        Me.GrpAmount1.Text = "شمارش اول"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(5, 51)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(56, 37)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "تعداد مغایرت:"
        '
        'TxtA1Diff
        '
        Me.TxtA1Diff.AcceptsReturn = True
        Me.TxtA1Diff.BackColor = System.Drawing.SystemColors.Window
        Me.TxtA1Diff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtA1Diff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtA1Diff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtA1Diff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtA1Diff.Location = New System.Drawing.Point(18, 96)
        Me.TxtA1Diff.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtA1Diff.MaxLength = 10
        Me.TxtA1Diff.Name = "TxtA1Diff"
        Me.TxtA1Diff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtA1Diff.Size = New System.Drawing.Size(39, 21)
        Me.TxtA1Diff.TabIndex = 27
        Me.TxtA1Diff.Tag = "1"
        Me.TxtA1Diff.Text = "0"
        '
        'GrpAmount3
        '
        Me.GrpAmount3.Controls.Add(Me.ChkAmount3)
        Me.GrpAmount3.Controls.Add(Me.Label11)
        Me.GrpAmount3.Controls.Add(Me.TxtA3Diff)
        Me.GrpAmount3.Controls.Add(Me.Label8)
        Me.GrpAmount3.Controls.Add(Me.RadAndOrType)
        Me.GrpAmount3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpAmount3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpAmount3.Location = New System.Drawing.Point(2, 2)
        Me.GrpAmount3.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpAmount3.Name = "GrpAmount3"
        Me.GrpAmount3.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpAmount3.Size = New System.Drawing.Size(246, 117)
        Me.GrpAmount3.TabIndex = 29
        Me.GrpAmount3.TabStop = False
        Me.GrpAmount3.Text = "شمارش سوم"
        '
        'ChkAmount3
        '
        Me.ChkAmount3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.ChkAmount3.Appearance.Options.UseBackColor = True
        Me.ChkAmount3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkAmount3.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(True, "کلیه کالاهای مغایرت دارشمارش اول و دوم"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(False, "کالاهای مغایرت دارشمارش اول و موجودی"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(True, "کالاهای مغایرت دارشمارش دوم و موجودی", System.Windows.Forms.CheckState.Checked)})
        Me.ChkAmount3.Location = New System.Drawing.Point(4, 43)
        Me.ChkAmount3.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkAmount3.Name = "ChkAmount3"
        Me.ChkAmount3.Size = New System.Drawing.Size(235, 62)
        Me.ChkAmount3.TabIndex = 29
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(163, 18)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "تعداد مغایرت:"
        '
        'TxtA3Diff
        '
        Me.TxtA3Diff.AcceptsReturn = True
        Me.TxtA3Diff.BackColor = System.Drawing.SystemColors.Window
        Me.TxtA3Diff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtA3Diff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtA3Diff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtA3Diff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtA3Diff.Location = New System.Drawing.Point(133, 16)
        Me.TxtA3Diff.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtA3Diff.MaxLength = 10
        Me.TxtA3Diff.Name = "TxtA3Diff"
        Me.TxtA3Diff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtA3Diff.Size = New System.Drawing.Size(26, 21)
        Me.TxtA3Diff.TabIndex = 29
        Me.TxtA3Diff.Tag = "1"
        Me.TxtA3Diff.Text = "0"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(72, 18)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(57, 19)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "نوع ترکیب:"
        '
        'RadAndOrType
        '
        Me.RadAndOrType.EditValue = CType(0, Byte)
        Me.RadAndOrType.EnterMoveNextControl = True
        Me.RadAndOrType.Location = New System.Drawing.Point(4, 13)
        Me.RadAndOrType.Margin = New System.Windows.Forms.Padding(2)
        Me.RadAndOrType.Name = "RadAndOrType"
        Me.RadAndOrType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadAndOrType.Properties.Appearance.Options.UseBackColor = True
        Me.RadAndOrType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.RadAndOrType.Properties.Columns = 2
        Me.RadAndOrType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Byte), "یا"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "و")})
        Me.RadAndOrType.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadAndOrType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadAndOrType.Size = New System.Drawing.Size(64, 23)
        Me.RadAndOrType.TabIndex = 31
        Me.RadAndOrType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        Me.RadAndOrType.Visible = False
        '
        'GrpAmount2
        '
        Me.GrpAmount2.Controls.Add(Me.RadAmount2)
        Me.GrpAmount2.Controls.Add(Me.Label10)
        Me.GrpAmount2.Controls.Add(Me.TxtA2Diff)
        Me.GrpAmount2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpAmount2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpAmount2.Location = New System.Drawing.Point(252, 2)
        Me.GrpAmount2.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpAmount2.Name = "GrpAmount2"
        Me.GrpAmount2.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpAmount2.Size = New System.Drawing.Size(177, 117)
        Me.GrpAmount2.TabIndex = 28
        Me.GrpAmount2.TabStop = False
        Me.GrpAmount2.Text = "شمارش دوم"
        '
        'RadAmount2
        '
        Me.RadAmount2.EditValue = CType(1, Byte)
        Me.RadAmount2.EnterMoveNextControl = True
        Me.RadAmount2.Location = New System.Drawing.Point(4, 42)
        Me.RadAmount2.Margin = New System.Windows.Forms.Padding(2)
        Me.RadAmount2.Name = "RadAmount2"
        Me.RadAmount2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadAmount2.Properties.Appearance.Options.UseBackColor = True
        Me.RadAmount2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.RadAmount2.Properties.Columns = 1
        Me.RadAmount2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Byte), "کلیه کالاهای شمارش اول"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "کالاهای مغایرت دار شمارش اول")})
        Me.RadAmount2.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadAmount2.Size = New System.Drawing.Size(173, 63)
        Me.RadAmount2.TabIndex = 29
        Me.RadAmount2.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(104, 16)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "تعداد مغایرت:"
        '
        'TxtA2Diff
        '
        Me.TxtA2Diff.AcceptsReturn = True
        Me.TxtA2Diff.BackColor = System.Drawing.SystemColors.Window
        Me.TxtA2Diff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtA2Diff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtA2Diff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtA2Diff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtA2Diff.Location = New System.Drawing.Point(62, 13)
        Me.TxtA2Diff.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtA2Diff.MaxLength = 10
        Me.TxtA2Diff.Name = "TxtA2Diff"
        Me.TxtA2Diff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtA2Diff.Size = New System.Drawing.Size(38, 21)
        Me.TxtA2Diff.TabIndex = 29
        Me.TxtA2Diff.Tag = "1"
        Me.TxtA2Diff.Text = "0"
        '
        'GrpFilter
        '
        Me.GrpFilter.Controls.Add(Me.GoodCategory)
        Me.GrpFilter.Controls.Add(Me.ImpExcel)
        Me.GrpFilter.Controls.Add(Me.txtFinancYear)
        Me.GrpFilter.Controls.Add(Me.cmbInvCode)
        Me.GrpFilter.Controls.Add(Me.ExpExcel)
        Me.GrpFilter.Controls.Add(Me.Label1)
        Me.GrpFilter.Controls.Add(Me.cmdPrint)
        Me.GrpFilter.Controls.Add(Me.Month_Renamed)
        Me.GrpFilter.Controls.Add(Me.Label4)
        Me.GrpFilter.Controls.Add(Me.Command1)
        Me.GrpFilter.Controls.Add(Me.txtFTag)
        Me.GrpFilter.Controls.Add(Me.Label3)
        Me.GrpFilter.Controls.Add(Me.Label2)
        Me.GrpFilter.Controls.Add(Me.txtETag)
        Me.GrpFilter.Controls.Add(Me.Label6)
        Me.GrpFilter.Controls.Add(Me.Label5)
        Me.GrpFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpFilter.Location = New System.Drawing.Point(0, 0)
        Me.GrpFilter.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpFilter.Name = "GrpFilter"
        Me.GrpFilter.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpFilter.Size = New System.Drawing.Size(318, 157)
        Me.GrpFilter.TabIndex = 24
        Me.GrpFilter.TabStop = False
        Me.GrpFilter.Text = "شرایط"
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "*.XlSX"
        Me.OpenFileDialogExcel.Filter = "Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل 2007 "
        '
        'frmInvVerify_Ins2
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1003, 491)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvVerify_Ins2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ورود اطلاعات انبارگرداني"
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        CType(Me.rptPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcInvVerifySource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.GrpLockedGrid.ResumeLayout(False)
        Me.GrpLockedGrid.PerformLayout()
        CType(Me.RadLock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GrpAmount1.ResumeLayout(False)
        Me.GrpAmount1.PerformLayout()
        Me.GrpAmount3.ResumeLayout(False)
        Me.GrpAmount3.PerformLayout()
        CType(Me.ChkAmount3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadAndOrType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAmount2.ResumeLayout(False)
        Me.GrpAmount2.PerformLayout()
        CType(Me.RadAmount2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFilter.ResumeLayout(False)
        Me.GrpFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
