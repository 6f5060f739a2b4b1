Partial Class frmBatchUpdate
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchUpdate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me.CmdApplyFilter = New System.Windows.Forms.Button()
        Me.chkOrder = New System.Windows.Forms.CheckBox()
        Me.chkStock = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.dcmInvCode = New System.Windows.Forms.ComboBox()
        Me.RadBatchSel = New DevExpress.XtraEditors.RadioGroup()
        Me.mseTDate = New System.Windows.Forms.MaskedTextBox()
        Me.mseFDate = New System.Windows.Forms.MaskedTextBox()
        Me.GrpTypeSelection = New System.Windows.Forms.GroupBox()
        Me._opnLoadType_0 = New System.Windows.Forms.RadioButton()
        Me._opnLoadType_1 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frmGood = New System.Windows.Forms.GroupBox()
        Me.txtGoodDesc = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInvCode = New System.Windows.Forms.TextBox()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.frmInv = New System.Windows.Forms.GroupBox()
        Me.txtRDNo = New System.Windows.Forms.TextBox()
        Me._opnRDType_1 = New System.Windows.Forms.RadioButton()
        Me._opnRDType_0 = New System.Windows.Forms.RadioButton()
        Me._Label3_2 = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.txtFinance = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.frmList = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.flxGoodList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.flxBatchList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.shpAmount = New System.Windows.Forms.Label()
        Me.lblChecked = New System.Windows.Forms.Label()
        Me.shpChecked = New System.Windows.Forms.Label()
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray()
        Me.opnLoadType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray()
        Me.opnRDType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainerControlMain = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerGrid = New System.Windows.Forms.SplitContainer()
        Me.txtBatchYearNew = New System.Windows.Forms.TextBox()
        Me.txtBatchYearOld = New System.Windows.Forms.TextBox()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.txtBatchNoNew = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBatchNoOld = New System.Windows.Forms.TextBox()
        Me.SplitContainerControlParam = New DevExpress.XtraEditors.SplitContainerControl()
        Me.pop_gcat = New System.Windows.Forms.ContextMenuStrip()
        Me.MnuGoodRecdlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Frame1.SuspendLayout()
        CType(Me.RadBatchSel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTypeSelection.SuspendLayout()
        Me.frmGood.SuspendLayout()
        Me.frmInv.SuspendLayout()
        Me.frmList.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.flxGoodList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxBatchList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opnLoadType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opnRDType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainerControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControlMain.SuspendLayout()
        CType(Me.SplitContainerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerGrid.Panel1.SuspendLayout()
        Me.SplitContainerGrid.Panel2.SuspendLayout()
        Me.SplitContainerGrid.SuspendLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControlParam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControlParam.SuspendLayout()
        Me.pop_gcat.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.Enabled = False
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(71, 18)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(53, 39)
        Me._cmdAction_1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "ثبت تغييرات")
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(12, 18)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(53, 39)
        Me._cmdAction_0.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "خروج")
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.Enabled = False
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(12, 20)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_2.Size = New System.Drawing.Size(60, 41)
        Me._cmdAction_2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me._cmdAction_2, "بازيابي")
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        'CmdApplyFilter
        '
        Me.CmdApplyFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdApplyFilter.BackColor = System.Drawing.SystemColors.Control
        Me.CmdApplyFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdApplyFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdApplyFilter.Image = CType(resources.GetObject("CmdApplyFilter.Image"), System.Drawing.Image)
        Me.CmdApplyFilter.Location = New System.Drawing.Point(18, 3)
        Me.CmdApplyFilter.Name = "CmdApplyFilter"
        Me.CmdApplyFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdApplyFilter.Size = New System.Drawing.Size(105, 23)
        Me.CmdApplyFilter.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.CmdApplyFilter, "اعمال تغییرات")
        Me.CmdApplyFilter.UseVisualStyleBackColor = False
        '
        'chkOrder
        '
        Me.chkOrder.BackColor = System.Drawing.SystemColors.Control
        Me.chkOrder.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrder.Location = New System.Drawing.Point(0, 30)
        Me.chkOrder.Name = "chkOrder"
        Me.chkOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOrder.Size = New System.Drawing.Size(165, 21)
        Me.chkOrder.TabIndex = 14
        Me.chkOrder.Text = "ترتيب به سال و شماره سري"
        Me.chkOrder.UseVisualStyleBackColor = False
        '
        'chkStock
        '
        Me.chkStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStock.BackColor = System.Drawing.SystemColors.Control
        Me.chkStock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStock.Location = New System.Drawing.Point(3, 9)
        Me.chkStock.Name = "chkStock"
        Me.chkStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStock.Size = New System.Drawing.Size(162, 21)
        Me.chkStock.TabIndex = 13
        Me.chkStock.Text = "گردش دار دارای موجودی"
        Me.chkStock.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.GroupBox3)
        Me.Frame1.Controls.Add(Me.GroupBox2)
        Me.Frame1.Controls.Add(Me.dcmInvCode)
        Me.Frame1.Controls.Add(Me.mseTDate)
        Me.Frame1.Controls.Add(Me.mseFDate)
        Me.Frame1.Controls.Add(Me.GrpTypeSelection)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.frmGood)
        Me.Frame1.Controls.Add(Me.txtInvCode)
        Me.Frame1.Controls.Add(Me._Label3_1)
        Me.Frame1.Controls.Add(Me.frmInv)
        Me.Frame1.Controls.Add(Me.txtFinance)
        Me.Frame1.Controls.Add(Me._cmdAction_2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(1304, 94)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "محدوده"
        '
        'dcmInvCode
        '
        Me.dcmInvCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dcmInvCode.BackColor = System.Drawing.SystemColors.Window
        Me.dcmInvCode.DisplayMember = "InvName"
        Me.dcmInvCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dcmInvCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dcmInvCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dcmInvCode.FormattingEnabled = True
        Me.dcmInvCode.Location = New System.Drawing.Point(953, 44)
        Me.dcmInvCode.Name = "dcmInvCode"
        Me.dcmInvCode.Size = New System.Drawing.Size(248, 21)
        Me.dcmInvCode.TabIndex = 4
        Me.dcmInvCode.Tag = "list"
        Me.dcmInvCode.ValueMember = "InvCode"
        '
        'RadBatchSel
        '
        Me.RadBatchSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadBatchSel.EditValue = CByte(1)
        Me.RadBatchSel.EnterMoveNextControl = True
        Me.RadBatchSel.Location = New System.Drawing.Point(6, 10)
        Me.RadBatchSel.Name = "RadBatchSel"
        Me.RadBatchSel.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadBatchSel.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadBatchSel.Properties.Appearance.Options.UseBackColor = True
        Me.RadBatchSel.Properties.Appearance.Options.UseFont = True
        Me.RadBatchSel.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.RadBatchSel.Properties.Columns = 1
        Me.RadBatchSel.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "سری های گردش دار"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Byte), "تمام سری های تعریف شده")})
        Me.RadBatchSel.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadBatchSel.Size = New System.Drawing.Size(131, 41)
        Me.RadBatchSel.TabIndex = 7
        Me.RadBatchSel.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'mseTDate
        '
        Me.mseTDate.AllowPromptAsInput = False
        Me.mseTDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseTDate.BackColor = System.Drawing.SystemColors.Window
        Me.mseTDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseTDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseTDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseTDate.Location = New System.Drawing.Point(953, 12)
        Me.mseTDate.Mask = "####/##/##"
        Me.mseTDate.Name = "mseTDate"
        Me.mseTDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mseTDate.Size = New System.Drawing.Size(77, 21)
        Me.mseTDate.TabIndex = 2
        Me.mseTDate.Tag = "list"
        Me.mseTDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mseTDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mseFDate
        '
        Me.mseFDate.AllowPromptAsInput = False
        Me.mseFDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseFDate.BackColor = System.Drawing.SystemColors.Window
        Me.mseFDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseFDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseFDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseFDate.Location = New System.Drawing.Point(1073, 12)
        Me.mseFDate.Mask = "####/##/##"
        Me.mseFDate.Name = "mseFDate"
        Me.mseFDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mseFDate.Size = New System.Drawing.Size(77, 21)
        Me.mseFDate.TabIndex = 1
        Me.mseFDate.Tag = "list"
        Me.mseFDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mseFDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'GrpTypeSelection
        '
        Me.GrpTypeSelection.Controls.Add(Me._opnLoadType_0)
        Me.GrpTypeSelection.Controls.Add(Me._opnLoadType_1)
        Me.GrpTypeSelection.Location = New System.Drawing.Point(817, 13)
        Me.GrpTypeSelection.Name = "GrpTypeSelection"
        Me.GrpTypeSelection.Size = New System.Drawing.Size(128, 57)
        Me.GrpTypeSelection.TabIndex = 5
        Me.GrpTypeSelection.TabStop = False
        Me.GrpTypeSelection.Text = "بر اساس"
        '
        '_opnLoadType_0
        '
        Me._opnLoadType_0.BackColor = System.Drawing.SystemColors.Control
        Me._opnLoadType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnLoadType_0.Checked = True
        Me._opnLoadType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnLoadType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnLoadType.SetIndex(Me._opnLoadType_0, CType(0, Short))
        Me._opnLoadType_0.Location = New System.Drawing.Point(6, 12)
        Me._opnLoadType_0.Name = "_opnLoadType_0"
        Me._opnLoadType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnLoadType_0.Size = New System.Drawing.Size(62, 17)
        Me._opnLoadType_0.TabIndex = 0
        Me._opnLoadType_0.TabStop = True
        Me._opnLoadType_0.Text = "كد كالا"
        Me._opnLoadType_0.UseVisualStyleBackColor = False
        '
        '_opnLoadType_1
        '
        Me._opnLoadType_1.BackColor = System.Drawing.SystemColors.Control
        Me._opnLoadType_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnLoadType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnLoadType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnLoadType.SetIndex(Me._opnLoadType_1, CType(1, Short))
        Me._opnLoadType_1.Location = New System.Drawing.Point(6, 34)
        Me._opnLoadType_1.Name = "_opnLoadType_1"
        Me._opnLoadType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnLoadType_1.Size = New System.Drawing.Size(91, 17)
        Me._opnLoadType_1.TabIndex = 1
        Me._opnLoadType_1.TabStop = True
        Me._opnLoadType_1.Text = "رسيد / تحويل"
        Me._opnLoadType_1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1039, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(28, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "تا :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(1156, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(48, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "از تاریخ :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmGood
        '
        Me.frmGood.BackColor = System.Drawing.SystemColors.Control
        Me.frmGood.Controls.Add(Me.txtGoodDesc)
        Me.frmGood.Controls.Add(Me.txtGoodCode)
        Me.frmGood.Controls.Add(Me.Label2)
        Me.frmGood.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmGood.Location = New System.Drawing.Point(410, 13)
        Me.frmGood.Name = "frmGood"
        Me.frmGood.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmGood.Size = New System.Drawing.Size(401, 57)
        Me.frmGood.TabIndex = 6
        Me.frmGood.TabStop = False
        '
        'txtGoodDesc
        '
        Me.txtGoodDesc.AcceptsReturn = True
        Me.txtGoodDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtGoodDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodDesc.Enabled = False
        Me.txtGoodDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodDesc.Location = New System.Drawing.Point(30, 19)
        Me.txtGoodDesc.MaxLength = 0
        Me.txtGoodDesc.Name = "txtGoodDesc"
        Me.txtGoodDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodDesc.Size = New System.Drawing.Size(226, 21)
        Me.txtGoodDesc.TabIndex = 2
        Me.txtGoodDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCode.Location = New System.Drawing.Point(257, 19)
        Me.txtGoodCode.MaxLength = 0
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodCode.Size = New System.Drawing.Size(88, 21)
        Me.txtGoodCode.TabIndex = 1
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(348, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "كد كالا :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInvCode
        '
        Me.txtInvCode.AcceptsReturn = True
        Me.txtInvCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInvCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInvCode.Location = New System.Drawing.Point(1207, 44)
        Me.txtInvCode.MaxLength = 0
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtInvCode.Size = New System.Drawing.Size(52, 21)
        Me.txtInvCode.TabIndex = 3
        Me.txtInvCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label3_1
        '
        Me._Label3_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label3_1.AutoSize = True
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_1, CType(1, Short))
        Me._Label3_1.Location = New System.Drawing.Point(1263, 47)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label3_1.Size = New System.Drawing.Size(28, 13)
        Me._Label3_1.TabIndex = 11
        Me._Label3_1.Text = "انبار:"
        Me._Label3_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmInv
        '
        Me.frmInv.BackColor = System.Drawing.SystemColors.Control
        Me.frmInv.Controls.Add(Me.txtRDNo)
        Me.frmInv.Controls.Add(Me._opnRDType_1)
        Me.frmInv.Controls.Add(Me._opnRDType_0)
        Me.frmInv.Controls.Add(Me._Label3_2)
        Me.frmInv.Controls.Add(Me._Label3_0)
        Me.frmInv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmInv.Location = New System.Drawing.Point(410, 13)
        Me.frmInv.Name = "frmInv"
        Me.frmInv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmInv.Size = New System.Drawing.Size(401, 57)
        Me.frmInv.TabIndex = 6
        Me.frmInv.TabStop = False
        Me.frmInv.Visible = False
        '
        'txtRDNo
        '
        Me.txtRDNo.AcceptsReturn = True
        Me.txtRDNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRDNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRDNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRDNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRDNo.Location = New System.Drawing.Point(110, 22)
        Me.txtRDNo.MaxLength = 0
        Me.txtRDNo.Name = "txtRDNo"
        Me.txtRDNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRDNo.Size = New System.Drawing.Size(88, 21)
        Me.txtRDNo.TabIndex = 4
        Me.txtRDNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_opnRDType_1
        '
        Me._opnRDType_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._opnRDType_1.BackColor = System.Drawing.SystemColors.Control
        Me._opnRDType_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnRDType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnRDType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnRDType.SetIndex(Me._opnRDType_1, CType(1, Short))
        Me._opnRDType_1.Location = New System.Drawing.Point(293, 34)
        Me._opnRDType_1.Name = "_opnRDType_1"
        Me._opnRDType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnRDType_1.Size = New System.Drawing.Size(61, 17)
        Me._opnRDType_1.TabIndex = 2
        Me._opnRDType_1.TabStop = True
        Me._opnRDType_1.Text = "تحويل"
        Me._opnRDType_1.UseVisualStyleBackColor = False
        '
        '_opnRDType_0
        '
        Me._opnRDType_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._opnRDType_0.BackColor = System.Drawing.SystemColors.Control
        Me._opnRDType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnRDType_0.Checked = True
        Me._opnRDType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnRDType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnRDType.SetIndex(Me._opnRDType_0, CType(0, Short))
        Me._opnRDType_0.Location = New System.Drawing.Point(293, 10)
        Me._opnRDType_0.Name = "_opnRDType_0"
        Me._opnRDType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnRDType_0.Size = New System.Drawing.Size(58, 17)
        Me._opnRDType_0.TabIndex = 0
        Me._opnRDType_0.TabStop = True
        Me._opnRDType_0.Text = "رسيد"
        Me._opnRDType_0.UseVisualStyleBackColor = False
        '
        '_Label3_2
        '
        Me._Label3_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label3_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_2, CType(2, Short))
        Me._Label3_2.Location = New System.Drawing.Point(212, 24)
        Me._Label3_2.Name = "_Label3_2"
        Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label3_2.Size = New System.Drawing.Size(53, 17)
        Me._Label3_2.TabIndex = 3
        Me._Label3_2.Text = "شماره :"
        Me._Label3_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label3_0
        '
        Me._Label3_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
        Me._Label3_0.Location = New System.Drawing.Point(354, 12)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label3_0.Size = New System.Drawing.Size(41, 17)
        Me._Label3_0.TabIndex = 1
        Me._Label3_0.Text = "نوع :"
        Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFinance
        '
        Me.txtFinance.AcceptsReturn = True
        Me.txtFinance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinance.BackColor = System.Drawing.SystemColors.Control
        Me.txtFinance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinance.Enabled = False
        Me.txtFinance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinance.Location = New System.Drawing.Point(1207, 12)
        Me.txtFinance.MaxLength = 0
        Me.txtFinance.Name = "txtFinance"
        Me.txtFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinance.Size = New System.Drawing.Size(52, 21)
        Me.txtFinance.TabIndex = 0
        Me.txtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(1260, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(38, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "سال :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmList
        '
        Me.frmList.BackColor = System.Drawing.SystemColors.Control
        Me.frmList.Controls.Add(Me.SplitContainer1)
        Me.frmList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmList.Location = New System.Drawing.Point(0, 0)
        Me.frmList.Name = "frmList"
        Me.frmList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmList.Size = New System.Drawing.Size(1304, 323)
        Me.frmList.TabIndex = 0
        Me.frmList.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.flxGoodList)
        Me.SplitContainer1.Panel2.Controls.Add(Me.flxBatchList)
        Me.SplitContainer1.Size = New System.Drawing.Size(1298, 303)
        Me.SplitContainer1.SplitterPosition = 787
        Me.SplitContainer1.TabIndex = 0
        '
        'flxGoodList
        '
        Me.flxGoodList.AllowFiltering = True
        Me.flxGoodList.AutoClipboard = True
        Me.flxGoodList.BackColor = System.Drawing.Color.LavenderBlush
        Me.flxGoodList.BackColorAlternate = System.Drawing.Color.LavenderBlush
        Me.flxGoodList.BackColorBkg = System.Drawing.Color.Lavender
        Me.flxGoodList.BackColorFixed = System.Drawing.Color.MidnightBlue
        Me.flxGoodList.BackColorSel = System.Drawing.Color.Yellow
        Me.flxGoodList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxGoodList.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataOnly
        Me.flxGoodList.Cols = 17
        Me.flxGoodList.ColumnInfo = resources.GetString("flxGoodList.ColumnInfo")
        Me.flxGoodList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGoodList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.flxGoodList.ExtendLastCol = True
        Me.flxGoodList.FixedCols = 0
        Me.flxGoodList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxGoodList.ForeColor = System.Drawing.Color.MidnightBlue
        Me.flxGoodList.ForeColorFixed = System.Drawing.SystemColors.WindowText
        Me.flxGoodList.ForeColorSel = System.Drawing.Color.PaleGreen
        Me.flxGoodList.GridColor = System.Drawing.Color.RoyalBlue
        Me.flxGoodList.GridColorFixed = System.Drawing.Color.Black
        Me.flxGoodList.Location = New System.Drawing.Point(0, 0)
        Me.flxGoodList.Name = "flxGoodList"
        Me.flxGoodList.NodeClosedPicture = Nothing
        Me.flxGoodList.NodeOpenPicture = Nothing
        Me.flxGoodList.OutlineCol = -1
        Me.flxGoodList.Rows = 2
        Me.flxGoodList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.[ByRow]
        Me.flxGoodList.Size = New System.Drawing.Size(502, 299)
        Me.flxGoodList.StyleInfo = resources.GetString("flxGoodList.StyleInfo")
        Me.flxGoodList.TabIndex = 0
        Me.flxGoodList.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGoodList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'flxBatchList
        '
        Me.flxBatchList.AutoClipboard = True
        Me.flxBatchList.BackColor = System.Drawing.Color.White
        Me.flxBatchList.BackColorAlternate = System.Drawing.Color.White
        Me.flxBatchList.BackColorFixed = System.Drawing.Color.Black
        Me.flxBatchList.BackColorSel = System.Drawing.Color.Maroon
        Me.flxBatchList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxBatchList.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataOnly
        Me.flxBatchList.Cols = 7
        Me.flxBatchList.ColumnInfo = resources.GetString("flxBatchList.ColumnInfo")
        Me.flxBatchList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxBatchList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.flxBatchList.ExtendLastCol = True
        Me.flxBatchList.FixedCols = 0
        Me.flxBatchList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxBatchList.ForeColor = System.Drawing.Color.Black
        Me.flxBatchList.ForeColorFixed = System.Drawing.Color.Black
        Me.flxBatchList.ForeColorSel = System.Drawing.Color.White
        Me.flxBatchList.GridColor = System.Drawing.Color.Silver
        Me.flxBatchList.GridColorFixed = System.Drawing.Color.Black
        Me.flxBatchList.Location = New System.Drawing.Point(0, 0)
        Me.flxBatchList.Name = "flxBatchList"
        Me.flxBatchList.NodeClosedPicture = Nothing
        Me.flxBatchList.NodeOpenPicture = Nothing
        Me.flxBatchList.OutlineCol = -1
        Me.flxBatchList.Rows = 2
        Me.flxBatchList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.[ByRow]
        Me.flxBatchList.Size = New System.Drawing.Size(787, 299)
        Me.flxBatchList.StyleInfo = resources.GetString("flxBatchList.StyleInfo")
        Me.flxBatchList.SubtotalPosition = C1.Win.C1FlexGrid.SubtotalPositionEnum.BelowData
        Me.flxBatchList.TabIndex = 0
        Me.flxBatchList.TreeColor = System.Drawing.Color.DarkGray
        Me.flxBatchList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.SystemColors.Control
        Me.lblAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmount.Location = New System.Drawing.Point(464, 403)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAmount.Size = New System.Drawing.Size(0, 13)
        Me.lblAmount.TabIndex = 1
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'shpAmount
        '
        Me.shpAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.shpAmount.BackColor = System.Drawing.Color.Lavender
        Me.shpAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpAmount.ForeColor = System.Drawing.Color.Black
        Me.shpAmount.Location = New System.Drawing.Point(1234, 21)
        Me.shpAmount.Name = "shpAmount"
        Me.shpAmount.Size = New System.Drawing.Size(17, 25)
        Me.shpAmount.TabIndex = 3
        Me.shpAmount.Text = "shpAmount"
        Me.shpAmount.Visible = False
        '
        'lblChecked
        '
        Me.lblChecked.AutoSize = True
        Me.lblChecked.BackColor = System.Drawing.SystemColors.Control
        Me.lblChecked.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChecked.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChecked.Location = New System.Drawing.Point(550, 403)
        Me.lblChecked.Name = "lblChecked"
        Me.lblChecked.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblChecked.Size = New System.Drawing.Size(0, 13)
        Me.lblChecked.TabIndex = 0
        Me.lblChecked.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'shpChecked
        '
        Me.shpChecked.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.shpChecked.BackColor = System.Drawing.Color.Yellow
        Me.shpChecked.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpChecked.ForeColor = System.Drawing.Color.Black
        Me.shpChecked.Location = New System.Drawing.Point(1263, 21)
        Me.shpChecked.Name = "shpChecked"
        Me.shpChecked.Size = New System.Drawing.Size(17, 25)
        Me.shpChecked.TabIndex = 2
        Me.shpChecked.Text = "shpChecked"
        Me.shpChecked.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me._cmdAction_0)
        Me.GroupBox1.Controls.Add(Me._cmdAction_1)
        Me.GroupBox1.Controls.Add(Me.shpChecked)
        Me.GroupBox1.Controls.Add(Me.shpAmount)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1304, 63)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'SplitContainerControlMain
        '
        Me.SplitContainerControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControlMain.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControlMain.Horizontal = False
        Me.SplitContainerControlMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControlMain.Name = "SplitContainerControlMain"
        '
        'SplitContainerControlMain.Panel1
        '
        Me.SplitContainerControlMain.Panel1.Controls.Add(Me.SplitContainerGrid)
        Me.SplitContainerControlMain.Panel1.Text = "Panel1"
        '
        'SplitContainerControlMain.Panel2
        '
        Me.SplitContainerControlMain.Panel2.Controls.Add(Me.SplitContainerControlParam)
        Me.SplitContainerControlMain.Panel2.Text = "Panel2"
        Me.SplitContainerControlMain.Size = New System.Drawing.Size(1304, 523)
        Me.SplitContainerControlMain.SplitterPosition = 356
        Me.SplitContainerControlMain.TabIndex = 5
        '
        'SplitContainerGrid
        '
        Me.SplitContainerGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerGrid.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerGrid.Name = "SplitContainerGrid"
        Me.SplitContainerGrid.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerGrid.Panel1
        '
        Me.SplitContainerGrid.Panel1.Controls.Add(Me.frmList)
        Me.SplitContainerGrid.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainerGrid.Panel2
        '
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.txtBatchYearNew)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.txtBatchYearOld)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.CmdApplyFilter)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.ToggleSwitch1)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.txtBatchNoNew)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.txtBatchNoOld)
        Me.SplitContainerGrid.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainerGrid.Size = New System.Drawing.Size(1304, 356)
        Me.SplitContainerGrid.SplitterDistance = 323
        Me.SplitContainerGrid.TabIndex = 0
        '
        'txtBatchYearNew
        '
        Me.txtBatchYearNew.AcceptsReturn = True
        Me.txtBatchYearNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBatchYearNew.BackColor = System.Drawing.Color.Crimson
        Me.txtBatchYearNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchYearNew.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchYearNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatchYearNew.ForeColor = System.Drawing.SystemColors.Window
        Me.txtBatchYearNew.Location = New System.Drawing.Point(254, 3)
        Me.txtBatchYearNew.MaxLength = 0
        Me.txtBatchYearNew.Name = "txtBatchYearNew"
        Me.txtBatchYearNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchYearNew.Size = New System.Drawing.Size(60, 22)
        Me.txtBatchYearNew.TabIndex = 3
        Me.txtBatchYearNew.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBatchYearOld
        '
        Me.txtBatchYearOld.AcceptsReturn = True
        Me.txtBatchYearOld.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBatchYearOld.BackColor = System.Drawing.Color.DarkCyan
        Me.txtBatchYearOld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchYearOld.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchYearOld.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatchYearOld.ForeColor = System.Drawing.SystemColors.Window
        Me.txtBatchYearOld.Location = New System.Drawing.Point(751, 4)
        Me.txtBatchYearOld.MaxLength = 0
        Me.txtBatchYearOld.Name = "txtBatchYearOld"
        Me.txtBatchYearOld.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchYearOld.Size = New System.Drawing.Size(60, 22)
        Me.txtBatchYearOld.TabIndex = 1
        Me.txtBatchYearOld.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleSwitch1.AutoSizeInLayoutControl = True
        Me.ToggleSwitch1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToggleSwitch1.Location = New System.Drawing.Point(1166, 2)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToggleSwitch1.Properties.Appearance.Options.UseFont = True
        Me.ToggleSwitch1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ToggleSwitch1.Properties.OffText = "  نمایش فیلتر"
        Me.ToggleSwitch1.Properties.OnText = "  بستن فیلتر"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(134, 25)
        Me.ToggleSwitch1.TabIndex = 6
        '
        'txtBatchNoNew
        '
        Me.txtBatchNoNew.AcceptsReturn = True
        Me.txtBatchNoNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBatchNoNew.BackColor = System.Drawing.Color.Crimson
        Me.txtBatchNoNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchNoNew.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchNoNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatchNoNew.ForeColor = System.Drawing.SystemColors.Window
        Me.txtBatchNoNew.Location = New System.Drawing.Point(320, 3)
        Me.txtBatchNoNew.MaxLength = 0
        Me.txtBatchNoNew.Name = "txtBatchNoNew"
        Me.txtBatchNoNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchNoNew.Size = New System.Drawing.Size(115, 22)
        Me.txtBatchNoNew.TabIndex = 2
        Me.txtBatchNoNew.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(590, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(56, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "<------"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.Color.Crimson
        Me.Label7.Location = New System.Drawing.Point(441, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(109, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "بچ یا سری خرید جدید:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label6.Location = New System.Drawing.Point(935, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "بچ یا سری خرید قدیم :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBatchNoOld
        '
        Me.txtBatchNoOld.AcceptsReturn = True
        Me.txtBatchNoOld.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBatchNoOld.BackColor = System.Drawing.Color.DarkCyan
        Me.txtBatchNoOld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchNoOld.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchNoOld.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatchNoOld.ForeColor = System.Drawing.SystemColors.Window
        Me.txtBatchNoOld.Location = New System.Drawing.Point(817, 4)
        Me.txtBatchNoOld.MaxLength = 0
        Me.txtBatchNoOld.Name = "txtBatchNoOld"
        Me.txtBatchNoOld.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchNoOld.Size = New System.Drawing.Size(115, 22)
        Me.txtBatchNoOld.TabIndex = 0
        Me.txtBatchNoOld.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SplitContainerControlParam
        '
        Me.SplitContainerControlParam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControlParam.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControlParam.Horizontal = False
        Me.SplitContainerControlParam.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControlParam.Name = "SplitContainerControlParam"
        '
        'SplitContainerControlParam.Panel1
        '
        Me.SplitContainerControlParam.Panel1.Controls.Add(Me.Frame1)
        Me.SplitContainerControlParam.Panel1.Text = "Panel1"
        '
        'SplitContainerControlParam.Panel2
        '
        Me.SplitContainerControlParam.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainerControlParam.Panel2.Text = "Panel2"
        Me.SplitContainerControlParam.Size = New System.Drawing.Size(1304, 162)
        Me.SplitContainerControlParam.SplitterPosition = 94
        Me.SplitContainerControlParam.TabIndex = 5
        '
        'pop_gcat
        '
        Me.pop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuGoodRecdlv})
        Me.pop_gcat.Name = "pop_gcat"
        Me.pop_gcat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pop_gcat.Size = New System.Drawing.Size(167, 26)
        Me.pop_gcat.Text = "كمكي"
        '
        'MnuGoodRecdlv
        '
        Me.MnuGoodRecdlv.Name = "MnuGoodRecdlv"
        Me.MnuGoodRecdlv.Size = New System.Drawing.Size(166, 22)
        Me.MnuGoodRecdlv.Text = "نمایش رسید تحویل"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkStock)
        Me.GroupBox2.Controls.Add(Me.chkOrder)
        Me.GroupBox2.Location = New System.Drawing.Point(78, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 54)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadBatchSel)
        Me.GroupBox3.Location = New System.Drawing.Point(260, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(143, 56)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        '
        'frmBatchUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1304, 523)
        Me.Controls.Add(Me.SplitContainerControlMain)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblChecked)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchUpdate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اصلاح سري ساخت ..."
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.RadBatchSel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTypeSelection.ResumeLayout(False)
        Me.frmGood.ResumeLayout(False)
        Me.frmGood.PerformLayout()
        Me.frmInv.ResumeLayout(False)
        Me.frmInv.PerformLayout()
        Me.frmList.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.flxGoodList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxBatchList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opnLoadType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opnRDType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.SplitContainerControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControlMain.ResumeLayout(False)
        Me.SplitContainerGrid.Panel1.ResumeLayout(False)
        Me.SplitContainerGrid.Panel2.ResumeLayout(False)
        Me.SplitContainerGrid.Panel2.PerformLayout()
        CType(Me.SplitContainerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerGrid.ResumeLayout(False)
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControlParam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControlParam.ResumeLayout(False)
        Me.pop_gcat.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub

#End Region 
End Class
