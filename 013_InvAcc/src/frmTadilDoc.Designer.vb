<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTadilDoc
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents exitbutton As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents okbutton As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTadilDoc))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.exitbutton = New System.Windows.Forms.Button()
        Me.okbutton = New System.Windows.Forms.Button()
        Me.cmdTadilEndYear = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.CmdDelAndSave = New System.Windows.Forms.Button()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.DefaultToolTipController = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.ChkAmaniOnly = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtDocTo = New System.Windows.Forms.TextBox()
        Me.LblDocNoF = New DevExpress.XtraEditors.LabelControl()
        Me.LblDocNoTo = New DevExpress.XtraEditors.LabelControl()
        Me.txtDocF = New System.Windows.Forms.TextBox()
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me.RadSelDocType = New DevExpress.XtraEditors.RadioGroup()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.LblState = New System.Windows.Forms.Label()
        Me.Desc = New System.Windows.Forms.RichTextBox()
        Me.SpltGrid = New System.Windows.Forms.SplitContainer()
        Me.fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GrpTadilEndYear = New System.Windows.Forms.GroupBox()
        Me.SpltMain = New System.Windows.Forms.SplitContainer()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpltGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpltGrid.Panel1.SuspendLayout()
        Me.SpltGrid.Panel2.SuspendLayout()
        Me.SpltGrid.SuspendLayout()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GrpTadilEndYear.SuspendLayout()
        CType(Me.SpltMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpltMain.Panel1.SuspendLayout()
        Me.SpltMain.Panel2.SuspendLayout()
        Me.SpltMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'exitbutton
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.exitbutton, DevExpress.Utils.DefaultBoolean.[Default])
        Me.exitbutton.BackColor = System.Drawing.SystemColors.Control
        Me.exitbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.exitbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
        Me.exitbutton.Location = New System.Drawing.Point(16, 12)
        Me.exitbutton.Name = "exitbutton"
        Me.exitbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.exitbutton.Size = New System.Drawing.Size(61, 39)
        Me.exitbutton.TabIndex = 6
        Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.exitbutton, "خروج")
        Me.exitbutton.UseVisualStyleBackColor = False
        '
        'okbutton
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.okbutton, DevExpress.Utils.DefaultBoolean.[Default])
        Me.okbutton.BackColor = System.Drawing.SystemColors.Control
        Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
        Me.okbutton.Location = New System.Drawing.Point(174, 12)
        Me.okbutton.Name = "okbutton"
        Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.okbutton.Size = New System.Drawing.Size(61, 39)
        Me.okbutton.TabIndex = 4
        Me.okbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.okbutton, "ثبت")
        Me.okbutton.UseVisualStyleBackColor = False
        Me.okbutton.Visible = False
        '
        'cmdTadilEndYear
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.cmdTadilEndYear, DevExpress.Utils.DefaultBoolean.[Default])
        Me.cmdTadilEndYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTadilEndYear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTadilEndYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTadilEndYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTadilEndYear.Image = CType(resources.GetObject("cmdTadilEndYear.Image"), System.Drawing.Image)
        Me.cmdTadilEndYear.Location = New System.Drawing.Point(226, 16)
        Me.cmdTadilEndYear.Name = "cmdTadilEndYear"
        Me.cmdTadilEndYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdTadilEndYear.Size = New System.Drawing.Size(169, 39)
        Me.cmdTadilEndYear.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdTadilEndYear, "ثبت تعدیل کلی انتهای دوره مالی")
        Me.cmdTadilEndYear.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.CmdRet, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(23, 23)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(59, 49)
        Me.CmdRet.TabIndex = 9
        Me.CmdRet.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازيابي")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'CmdDelAndSave
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.CmdDelAndSave, DevExpress.Utils.DefaultBoolean.[Default])
        Me.CmdDelAndSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDelAndSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDelAndSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDelAndSave.Image = CType(resources.GetObject("CmdDelAndSave.Image"), System.Drawing.Image)
        Me.CmdDelAndSave.Location = New System.Drawing.Point(110, 12)
        Me.CmdDelAndSave.Name = "CmdDelAndSave"
        Me.CmdDelAndSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDelAndSave.Size = New System.Drawing.Size(61, 39)
        Me.CmdDelAndSave.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.CmdDelAndSave, "حذف و ثبت مجدد")
        Me.CmdDelAndSave.UseVisualStyleBackColor = False
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = "نمایش مراکز"
        Me.ChkComboInv.Location = New System.Drawing.Point(110, 50)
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
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem1.Text = "مهم"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " & _
    "گردد"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ChkComboInv, "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " & _
        "گردد")
        Me.ChkComboInv.ToolTipController = Me.DefaultToolTipController.DefaultController
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'Frame2
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.Frame2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.LabelControl1)
        Me.Frame2.Controls.Add(Me.ChkAmaniOnly)
        Me.Frame2.Controls.Add(Me.ChkComboInv)
        Me.Frame2.Controls.Add(Me.ProgressBar1)
        Me.Frame2.Controls.Add(Me.txtDocTo)
        Me.Frame2.Controls.Add(Me.LblDocNoF)
        Me.Frame2.Controls.Add(Me.LblDocNoTo)
        Me.Frame2.Controls.Add(Me.txtDocF)
        Me.Frame2.Controls.Add(Me.TxtTdate)
        Me.Frame2.Controls.Add(Me.LbtDocDateTo)
        Me.Frame2.Controls.Add(Me.LbtDocDateF)
        Me.Frame2.Controls.Add(Me.TxtFdate)
        Me.Frame2.Controls.Add(Me.RadSelDocType)
        Me.Frame2.Controls.Add(Me.CmdRet)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(934, 88)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(358, 54)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "انتخاب انبار ها و مراکز فعالیت"
        '
        'ChkAmaniOnly
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.ChkAmaniOnly, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkAmaniOnly.BackColor = System.Drawing.Color.Transparent
        Me.ChkAmaniOnly.Checked = True
        Me.ChkAmaniOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAmaniOnly.Location = New System.Drawing.Point(338, 17)
        Me.ChkAmaniOnly.Name = "ChkAmaniOnly"
        Me.ChkAmaniOnly.Size = New System.Drawing.Size(146, 17)
        Me.ChkAmaniOnly.TabIndex = 12
        Me.ChkAmaniOnly.Text = "فقط برای کالاهای امانی"
        Me.ToolTip1.SetToolTip(Me.ChkAmaniOnly, "تغییر این امکان نیاز به دسترسی راهبر سیستم دارد")
        Me.ChkAmaniOnly.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.ProgressBar1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ProgressBar1.Location = New System.Drawing.Point(110, 13)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(209, 27)
        Me.ProgressBar1.Step = 5
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 1
        '
        'txtDocTo
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.txtDocTo, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtDocTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocTo.Location = New System.Drawing.Point(501, 57)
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
        Me.LblDocNoF.Location = New System.Drawing.Point(748, 60)
        Me.LblDocNoF.Name = "LblDocNoF"
        Me.LblDocNoF.Size = New System.Drawing.Size(31, 13)
        Me.LblDocNoF.TabIndex = 6
        Me.LblDocNoF.Text = "از سند"
        '
        'LblDocNoTo
        '
        Me.LblDocNoTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDocNoTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LblDocNoTo.Appearance.Options.UseBackColor = True
        Me.LblDocNoTo.Location = New System.Drawing.Point(601, 60)
        Me.LblDocNoTo.Name = "LblDocNoTo"
        Me.LblDocNoTo.Size = New System.Drawing.Size(30, 13)
        Me.LblDocNoTo.TabIndex = 8
        Me.LblDocNoTo.Text = "تا سند"
        '
        'txtDocF
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.txtDocF, DevExpress.Utils.DefaultBoolean.[Default])
        Me.txtDocF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocF.Location = New System.Drawing.Point(649, 57)
        Me.txtDocF.Name = "txtDocF"
        Me.txtDocF.Size = New System.Drawing.Size(74, 21)
        Me.txtDocF.TabIndex = 7
        Me.txtDocF.Text = "0"
        '
        'TxtTdate
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.TxtTdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtTdate.AllowPromptAsInput = False
        Me.TxtTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(501, 16)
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
        Me.LbtDocDateTo.Location = New System.Drawing.Point(601, 19)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(30, 13)
        Me.LbtDocDateTo.TabIndex = 3
        Me.LbtDocDateTo.Text = "تا تاریخ"
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Options.UseBackColor = True
        Me.LbtDocDateF.Location = New System.Drawing.Point(748, 19)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(31, 13)
        Me.LbtDocDateF.TabIndex = 1
        Me.LbtDocDateF.Text = "از تاریخ"
        '
        'TxtFdate
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.TxtFdate, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TxtFdate.AllowPromptAsInput = False
        Me.TxtFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(649, 16)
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
        Me.RadSelDocType.Location = New System.Drawing.Point(819, 11)
        Me.RadSelDocType.Name = "RadSelDocType"
        Me.RadSelDocType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadSelDocType.Properties.Appearance.Options.UseBackColor = True
        Me.RadSelDocType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadSelDocType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "تاریخ بخشنامه"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "شماره بخشنامه")})
        Me.RadSelDocType.Size = New System.Drawing.Size(109, 70)
        Me.RadSelDocType.TabIndex = 0
        '
        'ChkAll
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.ChkAll, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ChkAll.AutoSize = True
        Me.ChkAll.BackColor = System.Drawing.Color.Transparent
        Me.ChkAll.Location = New System.Drawing.Point(291, 25)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(79, 17)
        Me.ChkAll.TabIndex = 11
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.UseVisualStyleBackColor = False
        '
        'LblState
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.LblState, DevExpress.Utils.DefaultBoolean.[Default])
        Me.LblState.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblState.ForeColor = System.Drawing.Color.Maroon
        Me.LblState.Location = New System.Drawing.Point(387, 7)
        Me.LblState.Name = "LblState"
        Me.LblState.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblState.Size = New System.Drawing.Size(131, 52)
        Me.LblState.TabIndex = 5
        Me.LblState.Text = "وضعیت"
        Me.LblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Desc
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.Desc, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Desc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Desc.Location = New System.Drawing.Point(0, 0)
        Me.Desc.Name = "Desc"
        Me.Desc.Size = New System.Drawing.Size(353, 278)
        Me.Desc.TabIndex = 0
        Me.Desc.Text = ""
        '
        'SpltGrid
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SpltGrid, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SpltGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpltGrid.Location = New System.Drawing.Point(0, 0)
        Me.SpltGrid.Name = "SpltGrid"
        '
        'SpltGrid.Panel1
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SpltGrid.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SpltGrid.Panel1.Controls.Add(Me.fglist)
        Me.SpltGrid.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SpltGrid.Panel2
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SpltGrid.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SpltGrid.Panel2.Controls.Add(Me.Desc)
        Me.SpltGrid.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SpltGrid.Size = New System.Drawing.Size(934, 278)
        Me.SpltGrid.SplitterDistance = 577
        Me.SpltGrid.TabIndex = 2
        '
        'fglist
        '
        Me.fglist.AllowFiltering = True
        Me.DefaultToolTipController.SetAllowHtmlText(Me.fglist, DevExpress.Utils.DefaultBoolean.[Default])
        Me.fglist.AutoClipboard = True
        Me.fglist.BackColorSel = System.Drawing.SystemColors.Window
        Me.fglist.Cols = 9
        Me.fglist.ColumnInfo = resources.GetString("fglist.ColumnInfo")
        Me.fglist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fglist.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglist.Location = New System.Drawing.Point(0, 0)
        Me.fglist.Name = "fglist"
        Me.fglist.NodeClosedPicture = Nothing
        Me.fglist.NodeOpenPicture = Nothing
        Me.fglist.OutlineCol = -1
        Me.fglist.Rows = 2
        Me.fglist.Size = New System.Drawing.Size(577, 278)
        Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
        Me.fglist.TabIndex = 0
        Me.fglist.TreeColor = System.Drawing.Color.DarkGray
        Me.fglist.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'SplitContainer1
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SplitContainer1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SplitContainer1.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame2)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SplitContainer1.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SplitContainer1.Panel2.Controls.Add(Me.SpltGrid)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(934, 370)
        Me.SplitContainer1.SplitterDistance = 88
        Me.SplitContainer1.TabIndex = 1
        '
        'GrpTadilEndYear
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.GrpTadilEndYear, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GrpTadilEndYear.Controls.Add(Me.cmdTadilEndYear)
        Me.GrpTadilEndYear.ForeColor = System.Drawing.Color.Red
        Me.GrpTadilEndYear.Location = New System.Drawing.Point(524, 3)
        Me.GrpTadilEndYear.Name = "GrpTadilEndYear"
        Me.GrpTadilEndYear.Size = New System.Drawing.Size(404, 61)
        Me.GrpTadilEndYear.TabIndex = 12
        Me.GrpTadilEndYear.TabStop = False
        Me.GrpTadilEndYear.Text = "ثبت خودکار تعدیلات انتهای دوره مالی(رفع ریال موجودی کالای بدون موجودی تعدادی)"
        '
        'SpltMain
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SpltMain, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SpltMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpltMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SpltMain.IsSplitterFixed = True
        Me.SpltMain.Location = New System.Drawing.Point(0, 0)
        Me.SpltMain.Name = "SpltMain"
        Me.SpltMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SpltMain.Panel1
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SpltMain.Panel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SpltMain.Panel1.Controls.Add(Me.SplitContainer1)
        Me.SpltMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SpltMain.Panel2
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me.SpltMain.Panel2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.SpltMain.Panel2.Controls.Add(Me.GrpTadilEndYear)
        Me.SpltMain.Panel2.Controls.Add(Me.CmdDelAndSave)
        Me.SpltMain.Panel2.Controls.Add(Me.ChkAll)
        Me.SpltMain.Panel2.Controls.Add(Me.LblState)
        Me.SpltMain.Panel2.Controls.Add(Me.okbutton)
        Me.SpltMain.Panel2.Controls.Add(Me.exitbutton)
        Me.SpltMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SpltMain.Size = New System.Drawing.Size(934, 442)
        Me.SpltMain.SplitterDistance = 370
        Me.SpltMain.TabIndex = 13
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'frmTadilDoc
        '
        Me.DefaultToolTipController.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 442)
        Me.Controls.Add(Me.SpltMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTadilDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعدیل بخشنامه"
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.RadSelDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpltGrid.Panel1.ResumeLayout(False)
        Me.SpltGrid.Panel2.ResumeLayout(False)
        CType(Me.SpltGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpltGrid.ResumeLayout(False)
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GrpTadilEndYear.ResumeLayout(False)
        Me.SpltMain.Panel1.ResumeLayout(False)
        Me.SpltMain.Panel2.ResumeLayout(False)
        Me.SpltMain.Panel2.PerformLayout()
        CType(Me.SpltMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpltMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Desc As System.Windows.Forms.RichTextBox
    Public WithEvents cmdTadilEndYear As System.Windows.Forms.Button
    Friend WithEvents SpltGrid As System.Windows.Forms.SplitContainer
    Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Friend WithEvents txtDocTo As System.Windows.Forms.TextBox
    Friend WithEvents LblDocNoF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblDocNoTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDocF As System.Windows.Forms.TextBox
    Public WithEvents TxtTdate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbtDocDateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbtDocDateF As DevExpress.XtraEditors.LabelControl
    Public WithEvents TxtFdate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RadSelDocType As DevExpress.XtraEditors.RadioGroup
    Public WithEvents CmdDelAndSave As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LblState As System.Windows.Forms.Label
    Private WithEvents ChkAll As System.Windows.Forms.CheckBox
    Private WithEvents ChkAmaniOnly As System.Windows.Forms.CheckBox
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents DefaultToolTipController As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents GrpTadilEndYear As System.Windows.Forms.GroupBox
    Friend WithEvents SpltMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
