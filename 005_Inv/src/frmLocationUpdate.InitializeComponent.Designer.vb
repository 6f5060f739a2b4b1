Partial Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocationUpdate))
        Dim QRCodeGenerator1 As DevExpress.XtraPrinting.BarCode.QRCodeGenerator = New DevExpress.XtraPrinting.BarCode.QRCodeGenerator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me.CmdApplyFilter = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadBatchSel = New DevExpress.XtraEditors.RadioGroup()
        Me.txtInvCode = New System.Windows.Forms.TextBox()
        Me.frmInv = New System.Windows.Forms.GroupBox()
        Me.txtRDNo = New System.Windows.Forms.TextBox()
        Me._opnRDType_1 = New System.Windows.Forms.RadioButton()
        Me._opnRDType_0 = New System.Windows.Forms.RadioButton()
        Me._Label3_2 = New System.Windows.Forms.Label()
        Me.frmGood = New System.Windows.Forms.GroupBox()
        Me.txtGoodDesc = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.dcmInvCode = New System.Windows.Forms.ComboBox()
        Me._opnLoadType_0 = New System.Windows.Forms.RadioButton()
        Me._opnLoadType_1 = New System.Windows.Forms.RadioButton()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.mseTDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtFinance = New System.Windows.Forms.TextBox()
        Me.mseFDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadLcnOrderType = New DevExpress.XtraEditors.RadioGroup()
        Me.frmList = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.CmdBarcodePrintMain = New C1.Win.C1Input.C1SplitButton()
        Me.CmdBarcodePrint = New C1.Win.C1Input.DropDownItem()
        Me.CmdPageSetup = New C1.Win.C1Input.DropDownItem()
        Me.BrCodeControl = New DevExpress.XtraEditors.BarCodeControl()
        Me.flxGoodList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.flxLocationList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.shpAmount = New System.Windows.Forms.Label()
        Me.lblChecked = New System.Windows.Forms.Label()
        Me.shpChecked = New System.Windows.Forms.Label()
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.opnLoadType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.opnRDType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkStock = New System.Windows.Forms.CheckBox()
        Me.ChkInit = New System.Windows.Forms.CheckBox()
        Me.SplitContainerControlMain = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerGrid = New System.Windows.Forms.SplitContainer()
        Me.txtLcnCodeDescSel = New System.Windows.Forms.TextBox()
        Me.txtLcnIDSel = New System.Windows.Forms.TextBox()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LcnLocationSel = New C1.Win.C1Input.C1DropDownControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SplitContainerControlParam = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.pop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuGoodRecdlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.RadBatchSel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmInv.SuspendLayout()
        Me.frmGood.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.RadLcnOrderType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmList.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.CmdBarcodePrintMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxGoodList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxLocationList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.LcnLocationSel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControlParam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControlParam.SuspendLayout()
        Me.pop_gcat.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.Enabled = False
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(71, 11)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(53, 39)
        Me._cmdAction_1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "ثبت تغييرات")
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(12, 11)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(53, 39)
        Me._cmdAction_0.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "خروج")
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.Enabled = False
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(141, 11)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_2.Size = New System.Drawing.Size(53, 39)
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
        Me.CmdApplyFilter.Location = New System.Drawing.Point(9, 4)
        Me.CmdApplyFilter.Name = "CmdApplyFilter"
        Me.CmdApplyFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdApplyFilter.Size = New System.Drawing.Size(105, 23)
        Me.CmdApplyFilter.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.CmdApplyFilter, "اعمال تغییرات")
        Me.CmdApplyFilter.UseVisualStyleBackColor = False
        Me.CmdApplyFilter.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.GroupBox3)
        Me.Frame1.Controls.Add(Me.GroupBox2)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(1342, 105)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "محدوده"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.RadBatchSel)
        Me.GroupBox3.Controls.Add(Me.txtInvCode)
        Me.GroupBox3.Controls.Add(Me.frmInv)
        Me.GroupBox3.Controls.Add(Me.frmGood)
        Me.GroupBox3.Controls.Add(Me._Label3_0)
        Me.GroupBox3.Controls.Add(Me.dcmInvCode)
        Me.GroupBox3.Controls.Add(Me._opnLoadType_0)
        Me.GroupBox3.Controls.Add(Me._opnLoadType_1)
        Me.GroupBox3.Controls.Add(Me._Label3_1)
        Me.GroupBox3.Controls.Add(Me.mseTDate)
        Me.GroupBox3.Controls.Add(Me.txtFinance)
        Me.GroupBox3.Controls.Add(Me.mseFDate)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox3.Location = New System.Drawing.Point(319, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1020, 85)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "پارامترها"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(978, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(38, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "سال :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RadBatchSel
        '
        Me.RadBatchSel.EditValue = CType(1, Byte)
        Me.RadBatchSel.EnterMoveNextControl = True
        Me.RadBatchSel.Location = New System.Drawing.Point(6, 9)
        Me.RadBatchSel.Name = "RadBatchSel"
        Me.RadBatchSel.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadBatchSel.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadBatchSel.Properties.Appearance.Options.UseBackColor = True
        Me.RadBatchSel.Properties.Appearance.Options.UseFont = True
        Me.RadBatchSel.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RadBatchSel.Properties.Columns = 1
        Me.RadBatchSel.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "کلیه مکانهای کالا"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Byte), "کلیه مکانهای انبار")})
        Me.RadBatchSel.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadBatchSel.Size = New System.Drawing.Size(203, 67)
        Me.RadBatchSel.TabIndex = 7
        Me.RadBatchSel.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'txtInvCode
        '
        Me.txtInvCode.AcceptsReturn = True
        Me.txtInvCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInvCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInvCode.Location = New System.Drawing.Point(920, 50)
        Me.txtInvCode.MaxLength = 0
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtInvCode.Size = New System.Drawing.Size(52, 21)
        Me.txtInvCode.TabIndex = 3
        Me.txtInvCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmInv
        '
        Me.frmInv.BackColor = System.Drawing.Color.Transparent
        Me.frmInv.Controls.Add(Me.txtRDNo)
        Me.frmInv.Controls.Add(Me._opnRDType_1)
        Me.frmInv.Controls.Add(Me._opnRDType_0)
        Me.frmInv.Controls.Add(Me._Label3_2)
        Me.frmInv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmInv.Location = New System.Drawing.Point(215, 9)
        Me.frmInv.Name = "frmInv"
        Me.frmInv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmInv.Size = New System.Drawing.Size(331, 67)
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
        Me.txtRDNo.Location = New System.Drawing.Point(70, 24)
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
        Me._opnRDType_1.BackColor = System.Drawing.Color.Transparent
        Me._opnRDType_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnRDType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnRDType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnRDType.SetIndex(Me._opnRDType_1, CType(1, Short))
        Me._opnRDType_1.Location = New System.Drawing.Point(261, 38)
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
        Me._opnRDType_0.BackColor = System.Drawing.Color.Transparent
        Me._opnRDType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnRDType_0.Checked = True
        Me._opnRDType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnRDType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnRDType.SetIndex(Me._opnRDType_0, CType(0, Short))
        Me._opnRDType_0.Location = New System.Drawing.Point(261, 12)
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
        Me._Label3_2.BackColor = System.Drawing.Color.Transparent
        Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_2, CType(2, Short))
        Me._Label3_2.Location = New System.Drawing.Point(164, 28)
        Me._Label3_2.Name = "_Label3_2"
        Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label3_2.Size = New System.Drawing.Size(49, 17)
        Me._Label3_2.TabIndex = 3
        Me._Label3_2.Text = "شماره :"
        Me._Label3_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmGood
        '
        Me.frmGood.BackColor = System.Drawing.SystemColors.Control
        Me.frmGood.Controls.Add(Me.txtGoodDesc)
        Me.frmGood.Controls.Add(Me.txtGoodCode)
        Me.frmGood.Controls.Add(Me.Label2)
        Me.frmGood.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmGood.Location = New System.Drawing.Point(215, 9)
        Me.frmGood.Name = "frmGood"
        Me.frmGood.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmGood.Size = New System.Drawing.Size(331, 67)
        Me.frmGood.TabIndex = 6
        Me.frmGood.TabStop = False
        '
        'txtGoodDesc
        '
        Me.txtGoodDesc.AcceptsReturn = True
        Me.txtGoodDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtGoodDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodDesc.Enabled = False
        Me.txtGoodDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodDesc.Location = New System.Drawing.Point(5, 22)
        Me.txtGoodDesc.MaxLength = 0
        Me.txtGoodDesc.Name = "txtGoodDesc"
        Me.txtGoodDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodDesc.Size = New System.Drawing.Size(175, 21)
        Me.txtGoodDesc.TabIndex = 2
        Me.txtGoodDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCode.Location = New System.Drawing.Point(182, 22)
        Me.txtGoodCode.MaxLength = 0
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodCode.Size = New System.Drawing.Size(65, 21)
        Me.txtGoodCode.TabIndex = 1
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(253, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "كد كالا :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label3_0
        '
        Me._Label3_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label3_0.BackColor = System.Drawing.Color.Transparent
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
        Me._Label3_0.Location = New System.Drawing.Point(622, 15)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label3_0.Size = New System.Drawing.Size(41, 17)
        Me._Label3_0.TabIndex = 1
        Me._Label3_0.Text = "نوع :"
        Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.dcmInvCode.Location = New System.Drawing.Point(672, 50)
        Me.dcmInvCode.Name = "dcmInvCode"
        Me.dcmInvCode.Size = New System.Drawing.Size(242, 21)
        Me.dcmInvCode.TabIndex = 4
        Me.dcmInvCode.Tag = "list"
        Me.dcmInvCode.ValueMember = "InvCode"
        '
        '_opnLoadType_0
        '
        Me._opnLoadType_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._opnLoadType_0.BackColor = System.Drawing.Color.Transparent
        Me._opnLoadType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnLoadType_0.Checked = True
        Me._opnLoadType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnLoadType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnLoadType.SetIndex(Me._opnLoadType_0, CType(0, Short))
        Me._opnLoadType_0.Location = New System.Drawing.Point(554, 13)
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
        Me._opnLoadType_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._opnLoadType_1.BackColor = System.Drawing.Color.Transparent
        Me._opnLoadType_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnLoadType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnLoadType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnLoadType.SetIndex(Me._opnLoadType_1, CType(1, Short))
        Me._opnLoadType_1.Location = New System.Drawing.Point(554, 51)
        Me._opnLoadType_1.Name = "_opnLoadType_1"
        Me._opnLoadType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnLoadType_1.Size = New System.Drawing.Size(91, 17)
        Me._opnLoadType_1.TabIndex = 1
        Me._opnLoadType_1.TabStop = True
        Me._opnLoadType_1.Text = "رسيد / تحويل"
        Me._opnLoadType_1.UseVisualStyleBackColor = False
        '
        '_Label3_1
        '
        Me._Label3_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._Label3_1.AutoSize = True
        Me._Label3_1.BackColor = System.Drawing.Color.Transparent
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_1, CType(1, Short))
        Me._Label3_1.Location = New System.Drawing.Point(983, 52)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label3_1.Size = New System.Drawing.Size(28, 13)
        Me._Label3_1.TabIndex = 11
        Me._Label3_1.Text = "انبار:"
        Me._Label3_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mseTDate
        '
        Me.mseTDate.AllowPromptAsInput = False
        Me.mseTDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseTDate.BackColor = System.Drawing.SystemColors.Window
        Me.mseTDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseTDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseTDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseTDate.Location = New System.Drawing.Point(669, 13)
        Me.mseTDate.Mask = "####/##/##"
        Me.mseTDate.Name = "mseTDate"
        Me.mseTDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mseTDate.Size = New System.Drawing.Size(77, 21)
        Me.mseTDate.TabIndex = 2
        Me.mseTDate.Tag = "list"
        Me.mseTDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mseTDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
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
        Me.txtFinance.Location = New System.Drawing.Point(920, 13)
        Me.txtFinance.MaxLength = 0
        Me.txtFinance.Name = "txtFinance"
        Me.txtFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinance.Size = New System.Drawing.Size(52, 21)
        Me.txtFinance.TabIndex = 0
        Me.txtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mseFDate
        '
        Me.mseFDate.AllowPromptAsInput = False
        Me.mseFDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseFDate.BackColor = System.Drawing.SystemColors.Window
        Me.mseFDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseFDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseFDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseFDate.Location = New System.Drawing.Point(786, 13)
        Me.mseFDate.Mask = "####/##/##"
        Me.mseFDate.Name = "mseFDate"
        Me.mseFDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mseFDate.Size = New System.Drawing.Size(77, 21)
        Me.mseFDate.TabIndex = 1
        Me.mseFDate.Tag = "list"
        Me.mseFDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mseFDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(752, 15)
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
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(869, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(48, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "از تاریخ :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadLcnOrderType)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox2.Location = New System.Drawing.Point(3, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(310, 85)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        '
        'RadLcnOrderType
        '
        Me.RadLcnOrderType.AutoSizeInLayoutControl = True
        Me.RadLcnOrderType.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadLcnOrderType.EditValue = CType(1, Byte)
        Me.RadLcnOrderType.EnterMoveNextControl = True
        Me.RadLcnOrderType.Location = New System.Drawing.Point(3, 17)
        Me.RadLcnOrderType.Name = "RadLcnOrderType"
        Me.RadLcnOrderType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadLcnOrderType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLcnOrderType.Properties.Appearance.Options.UseBackColor = True
        Me.RadLcnOrderType.Properties.Appearance.Options.UseFont = True
        Me.RadLcnOrderType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RadLcnOrderType.Properties.Columns = 3
        Me.RadLcnOrderType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "به ترتیب تاریخ رسید تحویل "), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Byte), "به ترتیب مکان"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Byte), "به ترتیب سری کالا"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(4, Byte), "به ترتیب تامین کنندگان"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(5, Byte), "به ترتیب تاریخ انقضاء"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(6, Byte), "به ترتیب بچ فروشنده")})
        Me.RadLcnOrderType.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadLcnOrderType.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.RadLcnOrderType.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.RadLcnOrderType.Size = New System.Drawing.Size(302, 65)
        Me.RadLcnOrderType.TabIndex = 15
        Me.RadLcnOrderType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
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
        Me.frmList.Size = New System.Drawing.Size(1342, 332)
        Me.frmList.TabIndex = 0
        Me.frmList.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdBarcodePrintMain)
        Me.SplitContainer1.Panel1.Controls.Add(Me.BrCodeControl)
        Me.SplitContainer1.Panel1.Controls.Add(Me.flxGoodList)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.flxLocationList)
        Me.SplitContainer1.Size = New System.Drawing.Size(1336, 312)
        Me.SplitContainer1.SplitterPosition = 803
        Me.SplitContainer1.TabIndex = 0
        '
        'CmdBarcodePrintMain
        '
        Me.CmdBarcodePrintMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CmdBarcodePrintMain.FlatAppearance.BorderSize = 0
        Me.CmdBarcodePrintMain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdBarcodePrintMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdBarcodePrintMain.Image = CType(resources.GetObject("CmdBarcodePrintMain.Image"), System.Drawing.Image)
        Me.CmdBarcodePrintMain.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdBarcodePrintMain.Items.Add(Me.CmdBarcodePrint)
        Me.CmdBarcodePrintMain.Items.Add(Me.CmdPageSetup)
        Me.CmdBarcodePrintMain.Location = New System.Drawing.Point(55, 165)
        Me.CmdBarcodePrintMain.Name = "CmdBarcodePrintMain"
        Me.CmdBarcodePrintMain.Size = New System.Drawing.Size(350, 33)
        Me.CmdBarcodePrintMain.TabIndex = 77
        Me.CmdBarcodePrintMain.UseVisualStyleBackColor = True
        Me.CmdBarcodePrintMain.Visible = False
        Me.CmdBarcodePrintMain.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'CmdBarcodePrint
        '
        Me.CmdBarcodePrint.Image = CType(resources.GetObject("CmdBarcodePrint.Image"), System.Drawing.Image)
        Me.CmdBarcodePrint.ImageAlign = C1.Win.C1Input.Enums.InputImageAlignment.FarCenter
        Me.CmdBarcodePrint.ImageScaling = C1.Win.C1Input.Enums.InputImageScaling.NoScaleUp
        Me.CmdBarcodePrint.Text = "چاپ"
        '
        'CmdPageSetup
        '
        Me.CmdPageSetup.Image = CType(resources.GetObject("CmdPageSetup.Image"), System.Drawing.Image)
        Me.CmdPageSetup.ImageAlign = C1.Win.C1Input.Enums.InputImageAlignment.FarCenter
        Me.CmdPageSetup.ImageScaling = C1.Win.C1Input.Enums.InputImageScaling.NoScaleUp
        Me.CmdPageSetup.Text = "اندازه"
        '
        'BrCodeControl
        '
        Me.BrCodeControl.AutoModule = True
        Me.BrCodeControl.BackColor = System.Drawing.Color.White
        Me.BrCodeControl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BrCodeControl.ForeColor = System.Drawing.Color.Black
        Me.BrCodeControl.Location = New System.Drawing.Point(85, 109)
        Me.BrCodeControl.Module = 0R
        Me.BrCodeControl.Name = "BrCodeControl"
        Me.BrCodeControl.Padding = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.BrCodeControl.Size = New System.Drawing.Size(67, 59)
        QRCodeGenerator1.CompactionMode = DevExpress.XtraPrinting.BarCode.QRCodeCompactionMode.Byte
        QRCodeGenerator1.Version = DevExpress.XtraPrinting.BarCode.QRCodeVersion.Version1
        Me.BrCodeControl.Symbology = QRCodeGenerator1
        Me.BrCodeControl.TabIndex = 76
        Me.BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.Visible = False
        '
        'flxGoodList
        '
        Me.flxGoodList.AllowFiltering = True
        Me.flxGoodList.AutoClipboard = True
        Me.flxGoodList.AutoResize = True
        Me.flxGoodList.BackColor = System.Drawing.Color.LavenderBlush
        Me.flxGoodList.BackColorAlternate = System.Drawing.Color.LavenderBlush
        Me.flxGoodList.BackColorBkg = System.Drawing.Color.Lavender
        Me.flxGoodList.BackColorFixed = System.Drawing.Color.MidnightBlue
        Me.flxGoodList.BackColorSel = System.Drawing.Color.Yellow
        Me.flxGoodList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxGoodList.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataOnly
        Me.flxGoodList.Cols = 22
        Me.flxGoodList.ColumnInfo = resources.GetString("flxGoodList.ColumnInfo")
        Me.flxGoodList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxGoodList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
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
        Me.flxGoodList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.flxGoodList.Size = New System.Drawing.Size(803, 308)
        Me.flxGoodList.StyleInfo = resources.GetString("flxGoodList.StyleInfo")
        Me.flxGoodList.TabIndex = 0
        Me.flxGoodList.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGoodList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'flxLocationList
        '
        Me.flxLocationList.AllowBigSelection = False
        Me.flxLocationList.AllowSelection = False
        Me.flxLocationList.AutoClipboard = True
        Me.flxLocationList.BackColor = System.Drawing.Color.White
        Me.flxLocationList.BackColorAlternate = System.Drawing.Color.White
        Me.flxLocationList.BackColorFixed = System.Drawing.Color.Black
        Me.flxLocationList.BackColorSel = System.Drawing.Color.Maroon
        Me.flxLocationList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxLocationList.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataOnly
        Me.flxLocationList.Cols = 14
        Me.flxLocationList.ColumnInfo = resources.GetString("flxLocationList.ColumnInfo")
        Me.flxLocationList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxLocationList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxLocationList.ExtendLastCol = True
        Me.flxLocationList.FixedCols = 0
        Me.flxLocationList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxLocationList.ForeColor = System.Drawing.Color.Black
        Me.flxLocationList.ForeColorFixed = System.Drawing.Color.Black
        Me.flxLocationList.ForeColorSel = System.Drawing.Color.White
        Me.flxLocationList.GridColor = System.Drawing.Color.Silver
        Me.flxLocationList.GridColorFixed = System.Drawing.Color.Black
        Me.flxLocationList.Location = New System.Drawing.Point(0, 0)
        Me.flxLocationList.Name = "flxLocationList"
        Me.flxLocationList.NodeClosedPicture = Nothing
        Me.flxLocationList.NodeOpenPicture = Nothing
        Me.flxLocationList.OutlineCol = -1
        Me.flxLocationList.Rows = 2
        Me.flxLocationList.Size = New System.Drawing.Size(524, 308)
        Me.flxLocationList.StyleInfo = resources.GetString("flxLocationList.StyleInfo")
        Me.flxLocationList.SubtotalPosition = C1.Win.C1FlexGrid.SubtotalPositionEnum.BelowData
        Me.flxLocationList.TabIndex = 0
        Me.flxLocationList.TreeColor = System.Drawing.Color.DarkGray
        Me.flxLocationList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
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
        Me.shpAmount.Location = New System.Drawing.Point(1272, 14)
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
        Me.shpChecked.Location = New System.Drawing.Point(1301, 14)
        Me.shpChecked.Name = "shpChecked"
        Me.shpChecked.Size = New System.Drawing.Size(17, 25)
        Me.shpChecked.TabIndex = 2
        Me.shpChecked.Text = "shpChecked"
        Me.shpChecked.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkStock)
        Me.GroupBox1.Controls.Add(Me.ChkInit)
        Me.GroupBox1.Controls.Add(Me._cmdAction_0)
        Me.GroupBox1.Controls.Add(Me._cmdAction_1)
        Me.GroupBox1.Controls.Add(Me.shpChecked)
        Me.GroupBox1.Controls.Add(Me._cmdAction_2)
        Me.GroupBox1.Controls.Add(Me.shpAmount)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1342, 56)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkStock
        '
        Me.chkStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStock.AutoSize = True
        Me.chkStock.BackColor = System.Drawing.Color.Transparent
        Me.chkStock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStock.Location = New System.Drawing.Point(787, 20)
        Me.chkStock.Name = "chkStock"
        Me.chkStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStock.Size = New System.Drawing.Size(119, 18)
        Me.chkStock.TabIndex = 18
        Me.chkStock.Text = "گردش دار دارای موجودی"
        Me.chkStock.UseVisualStyleBackColor = False
        '
        'ChkInit
        '
        Me.ChkInit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkInit.AutoSize = True
        Me.ChkInit.BackColor = System.Drawing.Color.Transparent
        Me.ChkInit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkInit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkInit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkInit.Location = New System.Drawing.Point(1141, 11)
        Me.ChkInit.Name = "ChkInit"
        Me.ChkInit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkInit.Size = New System.Drawing.Size(78, 18)
        Me.ChkInit.TabIndex = 19
        Me.ChkInit.Text = "مقداردهی اولیه"
        Me.ChkInit.UseVisualStyleBackColor = False
        Me.ChkInit.Visible = False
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
        Me.SplitContainerControlMain.Size = New System.Drawing.Size(1342, 537)
        Me.SplitContainerControlMain.SplitterPosition = 366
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
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.txtLcnCodeDescSel)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.CmdApplyFilter)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.txtLcnIDSel)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.ToggleSwitch1)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.LcnLocationSel)
        Me.SplitContainerGrid.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainerGrid.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainerGrid.Size = New System.Drawing.Size(1342, 366)
        Me.SplitContainerGrid.SplitterDistance = 332
        Me.SplitContainerGrid.TabIndex = 0
        '
        'txtLcnCodeDescSel
        '
        Me.txtLcnCodeDescSel.AcceptsReturn = True
        Me.txtLcnCodeDescSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLcnCodeDescSel.BackColor = System.Drawing.Color.MintCream
        Me.txtLcnCodeDescSel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLcnCodeDescSel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLcnCodeDescSel.Enabled = False
        Me.txtLcnCodeDescSel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLcnCodeDescSel.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLcnCodeDescSel.Location = New System.Drawing.Point(778, 4)
        Me.txtLcnCodeDescSel.MaxLength = 0
        Me.txtLcnCodeDescSel.Name = "txtLcnCodeDescSel"
        Me.txtLcnCodeDescSel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLcnCodeDescSel.Size = New System.Drawing.Size(188, 22)
        Me.txtLcnCodeDescSel.TabIndex = 79
        Me.txtLcnCodeDescSel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLcnIDSel
        '
        Me.txtLcnIDSel.AcceptsReturn = True
        Me.txtLcnIDSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLcnIDSel.BackColor = System.Drawing.Color.MintCream
        Me.txtLcnIDSel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLcnIDSel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLcnIDSel.Enabled = False
        Me.txtLcnIDSel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLcnIDSel.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtLcnIDSel.Location = New System.Drawing.Point(972, 4)
        Me.txtLcnIDSel.MaxLength = 0
        Me.txtLcnIDSel.Name = "txtLcnIDSel"
        Me.txtLcnIDSel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLcnIDSel.Size = New System.Drawing.Size(80, 22)
        Me.txtLcnIDSel.TabIndex = 77
        Me.txtLcnIDSel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleSwitch1.AutoSizeInLayoutControl = True
        Me.ToggleSwitch1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToggleSwitch1.Location = New System.Drawing.Point(1167, 2)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToggleSwitch1.Properties.Appearance.Options.UseFont = True
        Me.ToggleSwitch1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ToggleSwitch1.Properties.OffText = "  نمایش فیلتر"
        Me.ToggleSwitch1.Properties.OnText = "  بستن فیلتر"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(171, 25)
        Me.ToggleSwitch1.TabIndex = 6
        '
        'LcnLocationSel
        '
        Me.LcnLocationSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LcnLocationSel.BackColor = System.Drawing.Color.DarkCyan
        Me.LcnLocationSel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LcnLocationSel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcnLocationSel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LcnLocationSel.ForeColor = System.Drawing.Color.White
        Me.LcnLocationSel.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.LcnLocationSel.Location = New System.Drawing.Point(510, 4)
        Me.LcnLocationSel.Name = "LcnLocationSel"
        Me.LcnLocationSel.ShowContextMenu = False
        Me.LcnLocationSel.ShowFocusRectangle = True
        Me.LcnLocationSel.Size = New System.Drawing.Size(200, 20)
        Me.LcnLocationSel.TabIndex = 75
        Me.LcnLocationSel.TabStop = False
        Me.LcnLocationSel.Tag = Nothing
        Me.LcnLocationSel.Visible = False
        Me.LcnLocationSel.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label6.Location = New System.Drawing.Point(1058, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "مکان تخصیصی :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.SplitContainerControlParam.Size = New System.Drawing.Size(1342, 166)
        Me.SplitContainerControlParam.SplitterPosition = 105
        Me.SplitContainerControlParam.TabIndex = 5
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowCurrentPage = True
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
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
        'frmLocationUpdate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1342, 537)
        Me.Controls.Add(Me.SplitContainerControlMain)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblChecked)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLocationUpdate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت مکان های کالا ..."
        Me.Frame1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.RadBatchSel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmInv.ResumeLayout(False)
        Me.frmInv.PerformLayout()
        Me.frmGood.ResumeLayout(False)
        Me.frmGood.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.RadLcnOrderType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmList.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.CmdBarcodePrintMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxGoodList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxLocationList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opnLoadType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opnRDType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.SplitContainerControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControlMain.ResumeLayout(False)
        Me.SplitContainerGrid.Panel1.ResumeLayout(False)
        Me.SplitContainerGrid.Panel2.ResumeLayout(False)
        Me.SplitContainerGrid.Panel2.PerformLayout()
        CType(Me.SplitContainerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerGrid.ResumeLayout(False)
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LcnLocationSel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControlParam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControlParam.ResumeLayout(False)
        Me.pop_gcat.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
