<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodPricingCompare
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents txtQuery As System.Windows.Forms.TextBox
    Public WithEvents txtMessageShow As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodPricingCompare))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkSelDiff = New System.Windows.Forms.CheckBox()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.ChkComboRDType = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.CmdExport = New System.Windows.Forms.Button()
        Me.CmdImport = New System.Windows.Forms.Button()
        Me.CmdAnalyze = New System.Windows.Forms.Button()
        Me.chkSelExtra = New System.Windows.Forms.CheckBox()
        Me.chkMerge = New System.Windows.Forms.CheckBox()
        Me.txtQuery = New System.Windows.Forms.TextBox()
        Me.txtMessageShow = New System.Windows.Forms.TextBox()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDocTo = New System.Windows.Forms.TextBox()
        Me.LblDocNoF = New DevExpress.XtraEditors.LabelControl()
        Me.LblDocNoTo = New DevExpress.XtraEditors.LabelControl()
        Me.txtDocF = New System.Windows.Forms.TextBox()
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me.RadSelDocType = New DevExpress.XtraEditors.RadioGroup()
        Me.RDGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridRDView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colRowId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRD_UID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colidRD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFinancYear = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGoodCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGoodName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCountUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStrDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRDType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRDTypeDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRDNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTypeNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRecDlvTypeDsc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempDocNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStockPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNewAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNewFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNewPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.XpRDDataView = New DevExpress.Xpo.XPDataView(Me.components)
        Me.RDUnitOfWork = New DevExpress.Xpo.UnitOfWork(Me.components)
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        Me.ExcelDataSource1 = New DevExpress.DataAccess.Excel.ExcelDataSource()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkComboRDType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRDView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XpRDDataView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RDUnitOfWork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkSelDiff
        '
        Me.ChkSelDiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSelDiff.BackColor = System.Drawing.Color.Transparent
        Me.ChkSelDiff.Location = New System.Drawing.Point(915, 91)
        Me.ChkSelDiff.Name = "ChkSelDiff"
        Me.ChkSelDiff.Size = New System.Drawing.Size(176, 17)
        Me.ChkSelDiff.TabIndex = 12
        Me.ChkSelDiff.Text = "نمایش اختلاف ها"
        Me.ToolTip1.SetToolTip(Me.ChkSelDiff, "تغییر این امکان نیاز به دسترسی راهبر سیستم دارد")
        Me.ChkSelDiff.UseVisualStyleBackColor = False
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComboInv.EditValue = "نمایش مراکز"
        Me.ChkComboInv.Location = New System.Drawing.Point(293, 21)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = True
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(236, 22)
        SuperToolTip3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem11.Text = "مهم"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " & _
    "گردد"
        SuperToolTip3.Items.Add(ToolTipTitleItem11)
        SuperToolTip3.Items.Add(ToolTipItem12)
        Me.ChkComboInv.SuperTip = SuperToolTip3
        Me.ChkComboInv.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ChkComboInv, "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " & _
        "گردد")
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(175, 21)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(68, 69)
        Me.CmdRet.TabIndex = 9
        Me.CmdRet.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازیابی اطلاعات")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'ChkComboRDType
        '
        Me.ChkComboRDType.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboRDType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComboRDType.EditValue = "نمایش انواع رسید تحویل ها"
        Me.ChkComboRDType.Location = New System.Drawing.Point(293, 55)
        Me.ChkComboRDType.Name = "ChkComboRDType"
        Me.ChkComboRDType.Properties.AllowMultiSelect = True
        Me.ChkComboRDType.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboRDType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboRDType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboRDType.Properties.DisplayMember = "RecDlvTypeDsc"
        Me.ChkComboRDType.Properties.DropDownRows = 15
        Me.ChkComboRDType.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboRDType.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboRDType.Properties.ValueMember = "RecDlvType"
        Me.ChkComboRDType.Size = New System.Drawing.Size(236, 22)
        SuperToolTip2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem9.Text = "مهم"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "میتوانید بر اساس انواع مختلف رسید تحویل انتخاب داشته باشد"
        SuperToolTip2.Items.Add(ToolTipTitleItem9)
        SuperToolTip2.Items.Add(ToolTipItem10)
        Me.ChkComboRDType.SuperTip = SuperToolTip2
        Me.ChkComboRDType.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.ChkComboRDType, "پیش فرض انتخاب همه می باشد")
        Me.ChkComboRDType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboRDType.ToolTipTitle = "انواع رسید تحویل ها"
        '
        'CmdExport
        '
        Me.CmdExport.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExport.Image = CType(resources.GetObject("CmdExport.Image"), System.Drawing.Image)
        Me.CmdExport.Location = New System.Drawing.Point(93, 17)
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExport.Size = New System.Drawing.Size(59, 31)
        Me.CmdExport.TabIndex = 10
        Me.CmdExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdExport, "خروجی اکسل جهت محاسبات کاربر")
        Me.CmdExport.UseVisualStyleBackColor = False
        '
        'CmdImport
        '
        Me.CmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.CmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdImport.Image = CType(resources.GetObject("CmdImport.Image"), System.Drawing.Image)
        Me.CmdImport.Location = New System.Drawing.Point(93, 62)
        Me.CmdImport.Name = "CmdImport"
        Me.CmdImport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdImport.Size = New System.Drawing.Size(59, 31)
        Me.CmdImport.TabIndex = 11
        Me.CmdImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdImport, "فراخوانی فایل اکسل به همراه محاسبات کاربر")
        Me.CmdImport.UseVisualStyleBackColor = False
        '
        'CmdAnalyze
        '
        Me.CmdAnalyze.BackColor = System.Drawing.SystemColors.Control
        Me.CmdAnalyze.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAnalyze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAnalyze.Image = CType(resources.GetObject("CmdAnalyze.Image"), System.Drawing.Image)
        Me.CmdAnalyze.Location = New System.Drawing.Point(6, 20)
        Me.CmdAnalyze.Name = "CmdAnalyze"
        Me.CmdAnalyze.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdAnalyze.Size = New System.Drawing.Size(68, 69)
        Me.CmdAnalyze.TabIndex = 12
        Me.CmdAnalyze.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdAnalyze, "آنالیز و مشخص شدن اختلاف قیمت ")
        Me.CmdAnalyze.UseVisualStyleBackColor = False
        '
        'chkSelExtra
        '
        Me.chkSelExtra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSelExtra.BackColor = System.Drawing.Color.Transparent
        Me.chkSelExtra.Location = New System.Drawing.Point(778, 91)
        Me.chkSelExtra.Name = "chkSelExtra"
        Me.chkSelExtra.Size = New System.Drawing.Size(176, 17)
        Me.chkSelExtra.TabIndex = 19
        Me.chkSelExtra.Text = "نمایش اطلاعات تکمیلی"
        Me.ToolTip1.SetToolTip(Me.chkSelExtra, "تغییر این امکان نیاز به دسترسی راهبر سیستم دارد")
        Me.chkSelExtra.UseVisualStyleBackColor = False
        '
        'chkMerge
        '
        Me.chkMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMerge.BackColor = System.Drawing.Color.Transparent
        Me.chkMerge.Location = New System.Drawing.Point(624, 91)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(176, 17)
        Me.chkMerge.TabIndex = 20
        Me.chkMerge.Text = "ادغام ستون ها"
        Me.ToolTip1.SetToolTip(Me.chkMerge, "تغییر این امکان نیاز به دسترسی راهبر سیستم دارد")
        Me.chkMerge.UseVisualStyleBackColor = False
        '
        'txtQuery
        '
        Me.txtQuery.AcceptsReturn = True
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuery.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtQuery.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuery.HideSelection = False
        Me.txtQuery.Location = New System.Drawing.Point(8, 376)
        Me.txtQuery.MaxLength = 0
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.ReadOnly = True
        Me.txtQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery.Size = New System.Drawing.Size(633, 35)
        Me.txtQuery.TabIndex = 5
        '
        'txtMessageShow
        '
        Me.txtMessageShow.AcceptsReturn = True
        Me.txtMessageShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessageShow.BackColor = System.Drawing.SystemColors.Control
        Me.txtMessageShow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessageShow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessageShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMessageShow.ForeColor = System.Drawing.Color.OrangeRed
        Me.txtMessageShow.Location = New System.Drawing.Point(360, 91)
        Me.txtMessageShow.MaxLength = 0
        Me.txtMessageShow.Name = "txtMessageShow"
        Me.txtMessageShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMessageShow.Size = New System.Drawing.Size(169, 14)
        Me.txtMessageShow.TabIndex = 6
        Me.txtMessageShow.Text = "در حال بازيابي اطلاعات ......"
        Me.txtMessageShow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Frame2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.RDGrid)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1107, 396)
        Me.SplitContainerControl1.SplitterPosition = 119
        Me.SplitContainerControl1.TabIndex = 12
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkMerge)
        Me.Frame2.Controls.Add(Me.chkSelExtra)
        Me.Frame2.Controls.Add(Me.fglist)
        Me.Frame2.Controls.Add(Me.txtMessageShow)
        Me.Frame2.Controls.Add(Me.GroupBox1)
        Me.Frame2.Controls.Add(Me.LabelControl2)
        Me.Frame2.Controls.Add(Me.ChkComboRDType)
        Me.Frame2.Controls.Add(Me.LabelControl1)
        Me.Frame2.Controls.Add(Me.ChkSelDiff)
        Me.Frame2.Controls.Add(Me.ChkComboInv)
        Me.Frame2.Controls.Add(Me.txtDocTo)
        Me.Frame2.Controls.Add(Me.LblDocNoF)
        Me.Frame2.Controls.Add(Me.LblDocNoTo)
        Me.Frame2.Controls.Add(Me.txtDocF)
        Me.Frame2.Controls.Add(Me.TxtTdate)
        Me.Frame2.Controls.Add(Me.LbtDocDateTo)
        Me.Frame2.Controls.Add(Me.LbtDocDateF)
        Me.Frame2.Controls.Add(Me.TxtFdate)
        Me.Frame2.Controls.Add(Me.RadSelDocType)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(1107, 119)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'fglist
        '
        Me.fglist.AllowAddNew = True
        Me.fglist.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.fglist.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fglist.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fglist.GridColor = System.Drawing.Color.Black
        Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglist.Location = New System.Drawing.Point(261, 86)
        Me.fglist.Name = "fglist"
        Me.fglist.NodeClosedPicture = Nothing
        Me.fglist.NodeOpenPicture = Nothing
        Me.fglist.OutlineCol = -1
        Me.fglist.Size = New System.Drawing.Size(44, 27)
        Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
        Me.fglist.TabIndex = 18
        Me.fglist.TreeColor = System.Drawing.Color.DarkGray
        Me.fglist.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdAnalyze)
        Me.GroupBox1.Controls.Add(Me.CmdImport)
        Me.GroupBox1.Controls.Add(Me.CmdExport)
        Me.GroupBox1.Controls.Add(Me.CmdRet)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 105)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " ;"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(535, 59)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(121, 13)
        Me.LabelControl2.TabIndex = 14
        Me.LabelControl2.Text = "انتخاب نوع رسید تحویل ها "
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(535, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "انتخاب انبار ها و مراکز فعالیت"
        '
        'txtDocTo
        '
        Me.txtDocTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocTo.Location = New System.Drawing.Point(678, 56)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(74, 21)
        Me.txtDocTo.TabIndex = 10
        Me.txtDocTo.Text = "9999999"
        '
        'LblDocNoF
        '
        Me.LblDocNoF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDocNoF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LblDocNoF.Appearance.Options.UseBackColor = True
        Me.LblDocNoF.Location = New System.Drawing.Point(925, 59)
        Me.LblDocNoF.Name = "LblDocNoF"
        Me.LblDocNoF.Size = New System.Drawing.Size(7, 13)
        Me.LblDocNoF.TabIndex = 6
        Me.LblDocNoF.Text = "از"
        '
        'LblDocNoTo
        '
        Me.LblDocNoTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDocNoTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LblDocNoTo.Appearance.Options.UseBackColor = True
        Me.LblDocNoTo.Location = New System.Drawing.Point(778, 59)
        Me.LblDocNoTo.Name = "LblDocNoTo"
        Me.LblDocNoTo.Size = New System.Drawing.Size(6, 13)
        Me.LblDocNoTo.TabIndex = 8
        Me.LblDocNoTo.Text = "تا"
        '
        'txtDocF
        '
        Me.txtDocF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocF.Enabled = False
        Me.txtDocF.Location = New System.Drawing.Point(826, 56)
        Me.txtDocF.Name = "txtDocF"
        Me.txtDocF.Size = New System.Drawing.Size(74, 21)
        Me.txtDocF.TabIndex = 7
        Me.txtDocF.Text = "0"
        '
        'TxtTdate
        '
        Me.TxtTdate.AllowPromptAsInput = False
        Me.TxtTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTdate.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(678, 25)
        Me.TxtTdate.Mask = "####/##/##"
        Me.TxtTdate.Name = "TxtTdate"
        Me.TxtTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtTdate.TabIndex = 4
        Me.TxtTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateTo.Appearance.Options.UseBackColor = True
        Me.LbtDocDateTo.Location = New System.Drawing.Point(778, 28)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(6, 13)
        Me.LbtDocDateTo.TabIndex = 3
        Me.LbtDocDateTo.Text = "تا"
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Options.UseBackColor = True
        Me.LbtDocDateF.Location = New System.Drawing.Point(925, 28)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(7, 13)
        Me.LbtDocDateF.TabIndex = 1
        Me.LbtDocDateF.Text = "از"
        '
        'TxtFdate
        '
        Me.TxtFdate.AllowPromptAsInput = False
        Me.TxtFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFdate.Enabled = False
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(826, 25)
        Me.TxtFdate.Mask = "####/##/##"
        Me.TxtFdate.Name = "TxtFdate"
        Me.TxtFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtFdate.TabIndex = 2
        Me.TxtFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'RadSelDocType
        '
        Me.RadSelDocType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadSelDocType.AutoSizeInLayoutControl = True
        Me.RadSelDocType.Location = New System.Drawing.Point(972, 15)
        Me.RadSelDocType.Name = "RadSelDocType"
        Me.RadSelDocType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadSelDocType.Properties.Appearance.Options.UseBackColor = True
        Me.RadSelDocType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadSelDocType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "تاریخ رسید تحویل"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "شماره رسید تحویل")})
        Me.RadSelDocType.Size = New System.Drawing.Size(122, 70)
        Me.RadSelDocType.TabIndex = 0
        '
        'RDGrid
        '
        Me.RDGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RDGrid.EmbeddedNavigator.Buttons.Append.Enabled = False
        Me.RDGrid.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.RDGrid.EmbeddedNavigator.Buttons.CancelEdit.Enabled = False
        Me.RDGrid.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.RDGrid.EmbeddedNavigator.Buttons.Edit.Enabled = False
        Me.RDGrid.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.RDGrid.EmbeddedNavigator.Buttons.EndEdit.Enabled = False
        Me.RDGrid.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.RDGrid.EmbeddedNavigator.Buttons.Remove.Enabled = False
        Me.RDGrid.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.RDGrid.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.RDGrid.Location = New System.Drawing.Point(0, 0)
        Me.RDGrid.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.RDGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.RDGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.RDGrid.MainView = Me.GridRDView
        Me.RDGrid.Name = "RDGrid"
        Me.RDGrid.Size = New System.Drawing.Size(1107, 272)
        Me.RDGrid.TabIndex = 7
        Me.RDGrid.UseEmbeddedNavigator = True
        Me.RDGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridRDView})
        '
        'GridRDView
        '
        Me.GridRDView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRowId, Me.colRD_UID, Me.colidRD, Me.colSel, Me.colFinancYear, Me.colInvCode, Me.colInvName, Me.colGoodCode, Me.colGoodName, Me.colCountUnit, Me.colStrDate, Me.colRDType, Me.colRDTypeDesc, Me.colRDNo, Me.colTypeNo, Me.colRecDlvTypeDsc, Me.colTempDocNo, Me.colStock, Me.colStockPrice, Me.colAmount, Me.colFee, Me.colPrice, Me.colNewAmount, Me.colNewFee, Me.colNewPrice})
        Me.GridRDView.GridControl = Me.RDGrid
        Me.GridRDView.GroupPanelText = "جهت گروه بندی ستون ها را اینجا رها کنید"
        Me.GridRDView.Name = "GridRDView"
        Me.GridRDView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridRDView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridRDView.OptionsCustomization.AllowFilter = False
        Me.GridRDView.OptionsCustomization.AllowSort = False
        Me.GridRDView.OptionsFind.AlwaysVisible = True
        Me.GridRDView.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.FindClick
        Me.GridRDView.OptionsFind.FindNullPrompt = "عبارت جستجو..."
        Me.GridRDView.OptionsView.BestFitMode = DevExpress.XtraGrid.Views.Grid.GridBestFitMode.Fast
        '
        'colRowId
        '
        Me.colRowId.Caption = "ردیف"
        Me.colRowId.FieldName = "RowId"
        Me.colRowId.Name = "colRowId"
        Me.colRowId.OptionsColumn.AllowEdit = False
        Me.colRowId.Visible = True
        Me.colRowId.VisibleIndex = 0
        '
        'colRD_UID
        '
        Me.colRD_UID.Caption = "GridColumn1"
        Me.colRD_UID.DisplayFormat.FormatString = "n0"
        Me.colRD_UID.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRD_UID.FieldName = "RD_UID"
        Me.colRD_UID.Name = "colRD_UID"
        Me.colRD_UID.OptionsColumn.AllowEdit = False
        Me.colRD_UID.Visible = True
        Me.colRD_UID.VisibleIndex = 1
        '
        'colidRD
        '
        Me.colidRD.Caption = "GridColumn1"
        Me.colidRD.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colidRD.FieldName = "idRD"
        Me.colidRD.Name = "colidRD"
        Me.colidRD.OptionsColumn.AllowEdit = False
        Me.colidRD.Visible = True
        Me.colidRD.VisibleIndex = 2
        '
        'colSel
        '
        Me.colSel.Caption = "انتخاب"
        Me.colSel.FieldName = "Sel"
        Me.colSel.Name = "colSel"
        Me.colSel.OptionsColumn.AllowEdit = False
        Me.colSel.Visible = True
        Me.colSel.VisibleIndex = 3
        '
        'colFinancYear
        '
        Me.colFinancYear.Caption = "سال"
        Me.colFinancYear.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFinancYear.FieldName = "FinancYear"
        Me.colFinancYear.Name = "colFinancYear"
        Me.colFinancYear.OptionsColumn.AllowEdit = False
        Me.colFinancYear.Visible = True
        Me.colFinancYear.VisibleIndex = 4
        '
        'colInvCode
        '
        Me.colInvCode.Caption = "کدانبار"
        Me.colInvCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colInvCode.FieldName = "InvCode"
        Me.colInvCode.Name = "colInvCode"
        Me.colInvCode.OptionsColumn.AllowEdit = False
        Me.colInvCode.Visible = True
        Me.colInvCode.VisibleIndex = 5
        '
        'colInvName
        '
        Me.colInvName.Caption = "انبار"
        Me.colInvName.FieldName = "InvName"
        Me.colInvName.Name = "colInvName"
        Me.colInvName.OptionsColumn.AllowEdit = False
        Me.colInvName.Visible = True
        Me.colInvName.VisibleIndex = 6
        '
        'colGoodCode
        '
        Me.colGoodCode.Caption = "کدکالا"
        Me.colGoodCode.FieldName = "GoodCode"
        Me.colGoodCode.Name = "colGoodCode"
        Me.colGoodCode.OptionsColumn.AllowEdit = False
        Me.colGoodCode.Visible = True
        Me.colGoodCode.VisibleIndex = 7
        '
        'colGoodName
        '
        Me.colGoodName.Caption = "کالا"
        Me.colGoodName.FieldName = "GoodName"
        Me.colGoodName.Name = "colGoodName"
        Me.colGoodName.OptionsColumn.AllowEdit = False
        Me.colGoodName.Visible = True
        Me.colGoodName.VisibleIndex = 8
        '
        'colCountUnit
        '
        Me.colCountUnit.Caption = "واحد"
        Me.colCountUnit.FieldName = "CountUnit"
        Me.colCountUnit.Name = "colCountUnit"
        Me.colCountUnit.OptionsColumn.AllowEdit = False
        Me.colCountUnit.Visible = True
        Me.colCountUnit.VisibleIndex = 9
        '
        'colStrDate
        '
        Me.colStrDate.Caption = "تاریخ"
        Me.colStrDate.FieldName = "StrDate"
        Me.colStrDate.Name = "colStrDate"
        Me.colStrDate.OptionsColumn.AllowEdit = False
        Me.colStrDate.Visible = True
        Me.colStrDate.VisibleIndex = 10
        '
        'colRDType
        '
        Me.colRDType.Caption = "نوع"
        Me.colRDType.FieldName = "RDType"
        Me.colRDType.Name = "colRDType"
        Me.colRDType.OptionsColumn.AllowEdit = False
        Me.colRDType.Visible = True
        Me.colRDType.VisibleIndex = 11
        '
        'colRDTypeDesc
        '
        Me.colRDTypeDesc.Caption = "ر  / ت"
        Me.colRDTypeDesc.FieldName = "RDTypeDesc"
        Me.colRDTypeDesc.Name = "colRDTypeDesc"
        Me.colRDTypeDesc.OptionsColumn.AllowEdit = False
        Me.colRDTypeDesc.Visible = True
        Me.colRDTypeDesc.VisibleIndex = 12
        '
        'colRDNo
        '
        Me.colRDNo.Caption = "شماره"
        Me.colRDNo.DisplayFormat.FormatString = "n0"
        Me.colRDNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRDNo.FieldName = "RDNo"
        Me.colRDNo.Name = "colRDNo"
        Me.colRDNo.OptionsColumn.AllowEdit = False
        Me.colRDNo.Visible = True
        Me.colRDNo.VisibleIndex = 13
        '
        'colTypeNo
        '
        Me.colTypeNo.Caption = "کد"
        Me.colTypeNo.DisplayFormat.FormatString = "n0"
        Me.colTypeNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTypeNo.FieldName = "TypeNo"
        Me.colTypeNo.Name = "colTypeNo"
        Me.colTypeNo.OptionsColumn.AllowEdit = False
        Me.colTypeNo.Visible = True
        Me.colTypeNo.VisibleIndex = 14
        '
        'colRecDlvTypeDsc
        '
        Me.colRecDlvTypeDsc.Caption = "شرح نوع"
        Me.colRecDlvTypeDsc.FieldName = "RecDlvTypeDsc"
        Me.colRecDlvTypeDsc.Name = "colRecDlvTypeDsc"
        Me.colRecDlvTypeDsc.OptionsColumn.AllowEdit = False
        Me.colRecDlvTypeDsc.Visible = True
        Me.colRecDlvTypeDsc.VisibleIndex = 15
        '
        'colTempDocNo
        '
        Me.colTempDocNo.Caption = "سند"
        Me.colTempDocNo.DisplayFormat.FormatString = "n0"
        Me.colTempDocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTempDocNo.FieldName = "TempDocNo"
        Me.colTempDocNo.Name = "colTempDocNo"
        Me.colTempDocNo.OptionsColumn.AllowEdit = False
        Me.colTempDocNo.Visible = True
        Me.colTempDocNo.VisibleIndex = 16
        '
        'colStock
        '
        Me.colStock.Caption = "موجودی"
        Me.colStock.DisplayFormat.FormatString = "n0"
        Me.colStock.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colStock.FieldName = "Stock"
        Me.colStock.Name = "colStock"
        Me.colStock.OptionsColumn.AllowEdit = False
        Me.colStock.Visible = True
        Me.colStock.VisibleIndex = 17
        '
        'colStockPrice
        '
        Me.colStockPrice.Caption = "مبلغ موجودی"
        Me.colStockPrice.DisplayFormat.FormatString = "n0"
        Me.colStockPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colStockPrice.FieldName = "StockPrice"
        Me.colStockPrice.Name = "colStockPrice"
        Me.colStockPrice.OptionsColumn.AllowEdit = False
        Me.colStockPrice.Visible = True
        Me.colStockPrice.VisibleIndex = 18
        '
        'colAmount
        '
        Me.colAmount.Caption = "مقدار"
        Me.colAmount.DisplayFormat.FormatString = "n0"
        Me.colAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount.FieldName = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.OptionsColumn.AllowEdit = False
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 19
        '
        'colFee
        '
        Me.colFee.Caption = "فی"
        Me.colFee.DisplayFormat.FormatString = "n3"
        Me.colFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFee.FieldName = "Fee"
        Me.colFee.Name = "colFee"
        Me.colFee.OptionsColumn.AllowEdit = False
        Me.colFee.Visible = True
        Me.colFee.VisibleIndex = 20
        '
        'colPrice
        '
        Me.colPrice.Caption = "مبلغ"
        Me.colPrice.DisplayFormat.FormatString = "n0"
        Me.colPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPrice.FieldName = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.OptionsColumn.AllowEdit = False
        Me.colPrice.Visible = True
        Me.colPrice.VisibleIndex = 21
        '
        'colNewAmount
        '
        Me.colNewAmount.AppearanceCell.BackColor = System.Drawing.Color.LightGreen
        Me.colNewAmount.AppearanceCell.BackColor2 = System.Drawing.Color.Honeydew
        Me.colNewAmount.AppearanceCell.Options.UseBackColor = True
        Me.colNewAmount.AppearanceHeader.BackColor = System.Drawing.Color.Pink
        Me.colNewAmount.AppearanceHeader.BackColor2 = System.Drawing.Color.LavenderBlush
        Me.colNewAmount.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.colNewAmount.AppearanceHeader.Options.UseBackColor = True
        Me.colNewAmount.AppearanceHeader.Options.UseFont = True
        Me.colNewAmount.Caption = "مقدارجدید"
        Me.colNewAmount.DisplayFormat.FormatString = "n0"
        Me.colNewAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colNewAmount.FieldName = "NewAmount"
        Me.colNewAmount.Name = "colNewAmount"
        Me.colNewAmount.Visible = True
        Me.colNewAmount.VisibleIndex = 22
        '
        'colNewFee
        '
        Me.colNewFee.AppearanceCell.BackColor = System.Drawing.Color.LightGreen
        Me.colNewFee.AppearanceCell.BackColor2 = System.Drawing.Color.Honeydew
        Me.colNewFee.AppearanceCell.Options.UseBackColor = True
        Me.colNewFee.AppearanceHeader.BackColor = System.Drawing.Color.Pink
        Me.colNewFee.AppearanceHeader.BackColor2 = System.Drawing.Color.LavenderBlush
        Me.colNewFee.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.colNewFee.AppearanceHeader.Options.UseBackColor = True
        Me.colNewFee.AppearanceHeader.Options.UseFont = True
        Me.colNewFee.Caption = "فی جدید"
        Me.colNewFee.DisplayFormat.FormatString = "n3"
        Me.colNewFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colNewFee.FieldName = "NewFee"
        Me.colNewFee.Name = "colNewFee"
        Me.colNewFee.Visible = True
        Me.colNewFee.VisibleIndex = 23
        '
        'colNewPrice
        '
        Me.colNewPrice.AppearanceCell.BackColor = System.Drawing.Color.LightGreen
        Me.colNewPrice.AppearanceCell.BackColor2 = System.Drawing.Color.Honeydew
        Me.colNewPrice.AppearanceCell.Options.UseBackColor = True
        Me.colNewPrice.AppearanceHeader.BackColor = System.Drawing.Color.Pink
        Me.colNewPrice.AppearanceHeader.BackColor2 = System.Drawing.Color.LavenderBlush
        Me.colNewPrice.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.colNewPrice.AppearanceHeader.Options.UseBackColor = True
        Me.colNewPrice.AppearanceHeader.Options.UseBorderColor = True
        Me.colNewPrice.AppearanceHeader.Options.UseFont = True
        Me.colNewPrice.Caption = "مبلغ جدید"
        Me.colNewPrice.DisplayFormat.FormatString = "n0"
        Me.colNewPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colNewPrice.FieldName = "NewPrice"
        Me.colNewPrice.Name = "colNewPrice"
        Me.colNewPrice.Visible = True
        Me.colNewPrice.VisibleIndex = 24
        '
        'RDUnitOfWork
        '
        Me.RDUnitOfWork.IsObjectModifiedOnNonPersistentPropertyChange = Nothing
        Me.RDUnitOfWork.TrackPropertiesModifications = False
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "*.XLSX"
        Me.OpenFileDialogExcel.Filter = "Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل "
        '
        'ExcelDataSource1
        '
        Me.ExcelDataSource1.Name = "ExcelDataSource1"
        '
        'frmGoodPricingCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 396)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.txtQuery)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(193, 218)
        Me.Name = "frmGoodPricingCompare"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "آنالیز قیمت گذاری رسید ها و تحویل های انبار"
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkComboRDType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRDView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XpRDDataView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RDUnitOfWork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents RDGrid As DevExpress.XtraGrid.GridControl
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents ChkSelDiff As System.Windows.Forms.CheckBox
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents txtDocTo As System.Windows.Forms.TextBox
    Friend WithEvents LblDocNoF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblDocNoTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDocF As System.Windows.Forms.TextBox
    Public WithEvents TxtTdate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbtDocDateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbtDocDateF As DevExpress.XtraEditors.LabelControl
    Public WithEvents TxtFdate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RadSelDocType As DevExpress.XtraEditors.RadioGroup
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents ChkComboRDType As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents GridRDView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XpRDDataView As DevExpress.Xpo.XPDataView
    Friend WithEvents RDUnitOfWork As DevExpress.Xpo.UnitOfWork
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents CmdAnalyze As System.Windows.Forms.Button
    Public WithEvents CmdImport As System.Windows.Forms.Button
    Public WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Friend WithEvents colRD_UID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colidRD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFinancYear As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStrDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInvCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTypeNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRecDlvTypeDsc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRDNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTempDocNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGoodCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGoodName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCountUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInvName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRDTypeDesc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFee As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNewAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNewFee As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNewPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRowId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ExcelDataSource1 As DevExpress.DataAccess.Excel.ExcelDataSource
    Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Private WithEvents chkSelExtra As System.Windows.Forms.CheckBox
    Private WithEvents chkMerge As System.Windows.Forms.CheckBox
    Friend WithEvents colStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRDType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStockPrice As DevExpress.XtraGrid.Columns.GridColumn
End Class
