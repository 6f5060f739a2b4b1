<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCalculatePricingInv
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
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdCalculate As System.Windows.Forms.Button
	Public WithEvents txtCatCode As System.Windows.Forms.TextBox
	Public WithEvents cmdLoadData As System.Windows.Forms.Button
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents mseToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents SkinlblToDate As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents framTop As System.Windows.Forms.GroupBox
    Public WithEvents framBody As System.Windows.Forms.GroupBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdPause As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculatePricingInv))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.cmdLoadData = New System.Windows.Forms.Button()
        Me.cmdPause = New System.Windows.Forms.Button()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.ChkComboInvCenter = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.CmdResetRet = New System.Windows.Forms.Button()
        Me.framTop = New System.Windows.Forms.GroupBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtGoodName = New System.Windows.Forms.TextBox()
        Me.cmbCatCode = New System.Windows.Forms.ComboBox()
        Me.txtCatCode = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.mseToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SkinlblToDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.framBody = New System.Windows.Forms.GroupBox()
        Me.flxGoods = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.flxGoodDays = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.prgCalculate = New System.Windows.Forms.ProgressBar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkComboInvCenter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.framTop.SuspendLayout()
        Me.framBody.SuspendLayout()
        CType(Me.flxGoods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.flxGoodDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(3, 432)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(73, 30)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdCalculate
        '
        Me.cmdCalculate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalculate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalculate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalculate.Image = CType(resources.GetObject("cmdCalculate.Image"), System.Drawing.Image)
        Me.cmdCalculate.Location = New System.Drawing.Point(82, 432)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalculate.Size = New System.Drawing.Size(89, 30)
        Me.cmdCalculate.TabIndex = 6
        Me.cmdCalculate.Tag = "1"
        Me.cmdCalculate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCalculate, "محاسبه قيمت ...")
        Me.cmdCalculate.UseVisualStyleBackColor = False
        '
        'cmdLoadData
        '
        Me.cmdLoadData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoadData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoadData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoadData.Image = CType(resources.GetObject("cmdLoadData.Image"), System.Drawing.Image)
        Me.cmdLoadData.Location = New System.Drawing.Point(46, 24)
        Me.cmdLoadData.Name = "cmdLoadData"
        Me.cmdLoadData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoadData.Size = New System.Drawing.Size(52, 33)
        Me.cmdLoadData.TabIndex = 5
        Me.cmdLoadData.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdLoadData, "بازيابي")
        Me.cmdLoadData.UseVisualStyleBackColor = False
        '
        'cmdPause
        '
        Me.cmdPause.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPause.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPause.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPause.Image = CType(resources.GetObject("cmdPause.Image"), System.Drawing.Image)
        Me.cmdPause.Location = New System.Drawing.Point(82, 432)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPause.Size = New System.Drawing.Size(89, 30)
        Me.cmdPause.TabIndex = 14
        Me.cmdPause.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cmdPause, "توقف محاسبه")
        Me.cmdPause.UseVisualStyleBackColor = False
        Me.cmdPause.Visible = False
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = "نمایش مراکز یا شعب"
        Me.ChkComboInv.Location = New System.Drawing.Point(109, 41)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = True
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ChkComboInv.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkComboInv.Properties.Appearance.Options.UseBackColor = True
        Me.ChkComboInv.Properties.Appearance.Options.UseForeColor = True
        Me.ChkComboInv.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.Salmon
        Me.ChkComboInv.Properties.AppearanceDisabled.BackColor2 = System.Drawing.Color.DarkGoldenrod
        Me.ChkComboInv.Properties.AppearanceDisabled.BorderColor = System.Drawing.Color.Black
        Me.ChkComboInv.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.ChkComboInv.Properties.AppearanceDisabled.Options.UseBorderColor = True
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(403, 20)
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem1.Text = "مهم"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " &
    "گردد"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.ChkComboInv, "مراکز به ترتیب اولویت گذاری شده اند لطفا تغییر ندهید")
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'ChkComboInvCenter
        '
        Me.ChkComboInvCenter.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInvCenter.EditValue = "نمایش مرکزی"
        Me.ChkComboInvCenter.Location = New System.Drawing.Point(185, 440)
        Me.ChkComboInvCenter.Name = "ChkComboInvCenter"
        Me.ChkComboInvCenter.Properties.AllowMultiSelect = True
        Me.ChkComboInvCenter.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInvCenter.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.ChkComboInvCenter.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkComboInvCenter.Properties.Appearance.Options.UseBackColor = True
        Me.ChkComboInvCenter.Properties.Appearance.Options.UseForeColor = True
        Me.ChkComboInvCenter.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ChkComboInvCenter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboInvCenter.Properties.DisplayMember = "InvName"
        Me.ChkComboInvCenter.Properties.DropDownRows = 15
        Me.ChkComboInvCenter.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInvCenter.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInvCenter.Properties.ValueMember = "InvCode"
        Me.ChkComboInvCenter.Size = New System.Drawing.Size(147, 20)
        SuperToolTip2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem2.Text = "مهم"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب " &
    "گردد"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ChkComboInvCenter.SuperTip = SuperToolTip2
        Me.ChkComboInvCenter.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.ChkComboInvCenter, "مراکز به ترتیب اولویت گذاری شده اند لطفا تغییر ندهید")
        Me.ChkComboInvCenter.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.ChkComboInvCenter.ToolTipTitle = "انبار یا مراکز"
        Me.ChkComboInvCenter.Visible = False
        '
        'CmdResetRet
        '
        Me.CmdResetRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdResetRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdResetRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdResetRet.Image = CType(resources.GetObject("CmdResetRet.Image"), System.Drawing.Image)
        Me.CmdResetRet.Location = New System.Drawing.Point(10, 29)
        Me.CmdResetRet.Name = "CmdResetRet"
        Me.CmdResetRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdResetRet.Size = New System.Drawing.Size(26, 24)
        Me.CmdResetRet.TabIndex = 34
        Me.CmdResetRet.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdResetRet, "بازیابی مجدد")
        Me.CmdResetRet.UseVisualStyleBackColor = False
        '
        'framTop
        '
        Me.framTop.BackColor = System.Drawing.SystemColors.Control
        Me.framTop.Controls.Add(Me.CmdResetRet)
        Me.framTop.Controls.Add(Me.LabelControl1)
        Me.framTop.Controls.Add(Me.ChkComboInv)
        Me.framTop.Controls.Add(Me.TxtGoodName)
        Me.framTop.Controls.Add(Me.cmbCatCode)
        Me.framTop.Controls.Add(Me.txtCatCode)
        Me.framTop.Controls.Add(Me.cmdLoadData)
        Me.framTop.Controls.Add(Me.txtGoodCode)
        Me.framTop.Controls.Add(Me.txtFinancYear)
        Me.framTop.Controls.Add(Me.mseToDate)
        Me.framTop.Controls.Add(Me.Label3)
        Me.framTop.Controls.Add(Me.SkinlblToDate)
        Me.framTop.Controls.Add(Me.Label2)
        Me.framTop.Controls.Add(Me.Label1)
        Me.framTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framTop.Location = New System.Drawing.Point(0, -8)
        Me.framTop.Name = "framTop"
        Me.framTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framTop.Size = New System.Drawing.Size(914, 73)
        Me.framTop.TabIndex = 10
        Me.framTop.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(521, 46)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = ": انبار ها و مراکز فعالیت"
        '
        'TxtGoodName
        '
        Me.TxtGoodName.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.TxtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGoodName.Location = New System.Drawing.Point(109, 12)
        Me.TxtGoodName.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtGoodName.Name = "TxtGoodName"
        Me.TxtGoodName.Size = New System.Drawing.Size(328, 22)
        Me.TxtGoodName.TabIndex = 31
        '
        'cmbCatCode
        '
        Me.cmbCatCode.DisplayMember = "CatName"
        Me.cmbCatCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbCatCode.FormattingEnabled = True
        Me.cmbCatCode.Location = New System.Drawing.Point(659, 44)
        Me.cmbCatCode.Name = "cmbCatCode"
        Me.cmbCatCode.Size = New System.Drawing.Size(124, 21)
        Me.cmbCatCode.TabIndex = 19
        Me.cmbCatCode.ValueMember = "CatCode"
        '
        'txtCatCode
        '
        Me.txtCatCode.AcceptsReturn = True
        Me.txtCatCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCatCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCatCode.Location = New System.Drawing.Point(789, 44)
        Me.txtCatCode.MaxLength = 0
        Me.txtCatCode.Name = "txtCatCode"
        Me.txtCatCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCatCode.Size = New System.Drawing.Size(47, 21)
        Me.txtCatCode.TabIndex = 1
        Me.txtCatCode.TabStop = False
        Me.txtCatCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCode.Location = New System.Drawing.Point(442, 12)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(70, 21)
        Me.txtGoodCode.TabIndex = 4
        Me.txtGoodCode.TabStop = False
        Me.txtGoodCode.Text = "%"
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(789, 14)
        Me.txtFinancYear.MaxLength = 4
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.ReadOnly = True
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(47, 21)
        Me.txtFinancYear.TabIndex = 0
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mseToDate
        '
        Me.mseToDate.AllowPromptAsInput = False
        Me.mseToDate.BackColor = System.Drawing.SystemColors.Info
        Me.mseToDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseToDate.Location = New System.Drawing.Point(624, 14)
        Me.mseToDate.Mask = "####/##/##"
        Me.mseToDate.Name = "mseToDate"
        Me.mseToDate.Size = New System.Drawing.Size(70, 21)
        Me.mseToDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(518, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(45, 21)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = ":کد کالا"
        '
        'SkinlblToDate
        '
        Me.SkinlblToDate.BackColor = System.Drawing.SystemColors.Control
        Me.SkinlblToDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.SkinlblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SkinlblToDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblToDate.Location = New System.Drawing.Point(700, 16)
        Me.SkinlblToDate.Name = "SkinlblToDate"
        Me.SkinlblToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SkinlblToDate.Size = New System.Drawing.Size(61, 17)
        Me.SkinlblToDate.TabIndex = 17
        Me.SkinlblToDate.Text = ":تاتاريخ"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(841, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = " :طبقه کالا"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(840, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = " :سال مالي"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(338, 444)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl2.TabIndex = 34
        Me.LabelControl2.Text = ":انبارمرکزی"
        Me.LabelControl2.Visible = False
        '
        'framBody
        '
        Me.framBody.BackColor = System.Drawing.SystemColors.Control
        Me.framBody.Controls.Add(Me.flxGoods)
        Me.framBody.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framBody.Location = New System.Drawing.Point(0, 59)
        Me.framBody.Name = "framBody"
        Me.framBody.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framBody.Size = New System.Drawing.Size(914, 265)
        Me.framBody.TabIndex = 11
        Me.framBody.TabStop = False
        '
        'flxGoods
        '
        Me.flxGoods.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Single
        Me.flxGoods.Cols = 13
        Me.flxGoods.ColumnInfo = resources.GetString("flxGoods.ColumnInfo")
        Me.flxGoods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGoods.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.flxGoods.ExtendLastCol = True
        Me.flxGoods.FixedCols = 0
        Me.flxGoods.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxGoods.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxGoods.Location = New System.Drawing.Point(3, 18)
        Me.flxGoods.Name = "flxGoods"
        Me.flxGoods.NodeClosedPicture = Nothing
        Me.flxGoods.NodeOpenPicture = Nothing
        Me.flxGoods.OutlineCol = -1
        Me.flxGoods.Rows = 2
        Me.flxGoods.Size = New System.Drawing.Size(908, 244)
        Me.flxGoods.StyleInfo = resources.GetString("flxGoods.StyleInfo")
        Me.flxGoods.TabIndex = 9
        Me.flxGoods.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGoods.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.flxGoodDays)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 317)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(914, 113)
        Me.Frame3.TabIndex = 12
        Me.Frame3.TabStop = False
        '
        'flxGoodDays
        '
        Me.flxGoodDays.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Single
        Me.flxGoodDays.Cols = 6
        Me.flxGoodDays.ColumnInfo = resources.GetString("flxGoodDays.ColumnInfo")
        Me.flxGoodDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGoodDays.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.flxGoodDays.ExtendLastCol = True
        Me.flxGoodDays.FixedCols = 0
        Me.flxGoodDays.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxGoodDays.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxGoodDays.Location = New System.Drawing.Point(3, 18)
        Me.flxGoodDays.Name = "flxGoodDays"
        Me.flxGoodDays.NodeClosedPicture = Nothing
        Me.flxGoodDays.NodeOpenPicture = Nothing
        Me.flxGoodDays.OutlineCol = -1
        Me.flxGoodDays.Rows = 2
        Me.flxGoodDays.Size = New System.Drawing.Size(908, 92)
        Me.flxGoodDays.StyleInfo = resources.GetString("flxGoodDays.StyleInfo")
        Me.flxGoodDays.TabIndex = 10
        Me.flxGoodDays.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGoodDays.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'prgCalculate
        '
        Me.prgCalculate.Location = New System.Drawing.Point(198, 434)
        Me.prgCalculate.Name = "prgCalculate"
        Me.prgCalculate.Size = New System.Drawing.Size(683, 27)
        Me.prgCalculate.TabIndex = 15
        Me.prgCalculate.Visible = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'frmCalculatePricingInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(917, 466)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.prgCalculate)
        Me.Controls.Add(Me.ChkComboInvCenter)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.framTop)
        Me.Controls.Add(Me.framBody)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdPause)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(109, 115)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculatePricingInv"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "قيمت گذاري رسيد / تحويل به تفکیک انبار ..."
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkComboInvCenter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.framTop.ResumeLayout(False)
        Me.framTop.PerformLayout()
        Me.framBody.ResumeLayout(False)
        CType(Me.flxGoods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        CType(Me.flxGoodDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxGoodDays As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents flxGoods As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents cmbCatCode As System.Windows.Forms.ComboBox
    Friend WithEvents prgCalculate As System.Windows.Forms.ProgressBar
    Friend WithEvents TxtGoodName As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents ChkComboInvCenter As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents CmdResetRet As System.Windows.Forms.Button
#End Region
End Class
