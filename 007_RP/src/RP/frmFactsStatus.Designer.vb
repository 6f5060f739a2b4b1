Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactsStatus
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactsStatus))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdApplyAll = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.SecoundSplit = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DetailCode2 = New System.Windows.Forms.TextBox()
        Me.DetailDesc2 = New System.Windows.Forms.TextBox()
        Me.DetailName2 = New System.Windows.Forms.Label()
        Me.DetailCode1 = New System.Windows.Forms.TextBox()
        Me.DetailDesc1 = New System.Windows.Forms.TextBox()
        Me.DetailName1 = New System.Windows.Forms.Label()
        Me.txtMohlat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCredidays = New System.Windows.Forms.TextBox()
        Me.MskTodate = New System.Windows.Forms.MaskedTextBox()
        Me.RdgCreditdays = New DevExpress.XtraEditors.RadioGroup()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mskFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.lblRDate = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbTypeGroups = New System.Windows.Forms.ComboBox()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.FgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.SuspendLayout()
        CType(Me.SecoundSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecoundSplit.Panel1.SuspendLayout()
        Me.SecoundSplit.Panel2.SuspendLayout()
        Me.SecoundSplit.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.RdgCreditdays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdApplyAll
        '
        Me.CmdApplyAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdApplyAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdApplyAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdApplyAll.Image = CType(resources.GetObject("CmdApplyAll.Image"), System.Drawing.Image)
        Me.CmdApplyAll.Location = New System.Drawing.Point(19, 63)
        Me.CmdApplyAll.Name = "CmdApplyAll"
        Me.CmdApplyAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdApplyAll.Size = New System.Drawing.Size(43, 25)
        Me.CmdApplyAll.TabIndex = 8
        Me.CmdApplyAll.Tag = "4"
        Me.CmdApplyAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdApplyAll, "اعمال تغییر")
        Me.CmdApplyAll.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(99, 19)
        Me.ExpExcel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(94, 31)
        Me.ExpExcel.TabIndex = 67
        Me.ExpExcel.Text = "اکسل"
        Me.ExpExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExpExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me.CmdExit, CType(0, Short))
        Me.CmdExit.Location = New System.Drawing.Point(0, 20)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExit.Size = New System.Drawing.Size(94, 31)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Tag = "4"
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me.CmdSave, CType(1, Short))
        Me.CmdSave.Location = New System.Drawing.Point(199, 19)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(94, 31)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Tag = "4"
        Me.CmdSave.Text = "ثبت تغييرات"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'MainSplit
        '
        Me.MainSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplit.Location = New System.Drawing.Point(0, 0)
        Me.MainSplit.Name = "MainSplit"
        Me.MainSplit.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplit.Panel1
        '
        Me.MainSplit.Panel1.Controls.Add(Me.SecoundSplit)
        Me.MainSplit.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'MainSplit.Panel2
        '
        Me.MainSplit.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MainSplit.Panel2Collapsed = True
        Me.MainSplit.Size = New System.Drawing.Size(1325, 780)
        Me.MainSplit.SplitterDistance = 676
        Me.MainSplit.TabIndex = 7
        '
        'SecoundSplit
        '
        Me.SecoundSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecoundSplit.Location = New System.Drawing.Point(0, 0)
        Me.SecoundSplit.Name = "SecoundSplit"
        Me.SecoundSplit.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SecoundSplit.Panel1
        '
        Me.SecoundSplit.Panel1.Controls.Add(Me.GroupBox2)
        Me.SecoundSplit.Panel1.Controls.Add(Me.GroupBox1)
        Me.SecoundSplit.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SecoundSplit.Panel2
        '
        Me.SecoundSplit.Panel2.Controls.Add(Me.FgList)
        Me.SecoundSplit.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SecoundSplit.Size = New System.Drawing.Size(1325, 780)
        Me.SecoundSplit.SplitterDistance = 130
        Me.SecoundSplit.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DetailCode2)
        Me.GroupBox2.Controls.Add(Me.DetailDesc2)
        Me.GroupBox2.Controls.Add(Me.DetailName2)
        Me.GroupBox2.Controls.Add(Me.DetailCode1)
        Me.GroupBox2.Controls.Add(Me.DetailDesc1)
        Me.GroupBox2.Controls.Add(Me.DetailName1)
        Me.GroupBox2.Controls.Add(Me.txtMohlat)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtCredidays)
        Me.GroupBox2.Controls.Add(Me.MskTodate)
        Me.GroupBox2.Controls.Add(Me.RdgCreditdays)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.mskFromDate)
        Me.GroupBox2.Controls.Add(Me.lblRDate)
        Me.GroupBox2.Location = New System.Drawing.Point(421, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(892, 110)
        Me.GroupBox2.TabIndex = 75
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "محدوده"
        '
        'DetailCode2
        '
        Me.DetailCode2.AcceptsReturn = True
        Me.DetailCode2.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode2.ForeColor = System.Drawing.Color.Black
        Me.DetailCode2.Location = New System.Drawing.Point(701, 70)
        Me.DetailCode2.MaxLength = 8
        Me.DetailCode2.Name = "DetailCode2"
        Me.DetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailCode2.Size = New System.Drawing.Size(90, 22)
        Me.DetailCode2.TabIndex = 81
        '
        'DetailDesc2
        '
        Me.DetailDesc2.AcceptsReturn = True
        Me.DetailDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc2.Enabled = False
        Me.DetailDesc2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc2.ForeColor = System.Drawing.Color.Blue
        Me.DetailDesc2.Location = New System.Drawing.Point(383, 70)
        Me.DetailDesc2.MaxLength = 0
        Me.DetailDesc2.Name = "DetailDesc2"
        Me.DetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc2.Size = New System.Drawing.Size(312, 22)
        Me.DetailDesc2.TabIndex = 82
        Me.DetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailName2
        '
        Me.DetailName2.BackColor = System.Drawing.Color.Transparent
        Me.DetailName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName2.Location = New System.Drawing.Point(834, 70)
        Me.DetailName2.Name = "DetailName2"
        Me.DetailName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName2.Size = New System.Drawing.Size(59, 17)
        Me.DetailName2.TabIndex = 79
        Me.DetailName2.Text = " : ویزیتور "
        '
        'DetailCode1
        '
        Me.DetailCode1.AcceptsReturn = True
        Me.DetailCode1.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode1.ForeColor = System.Drawing.Color.Black
        Me.DetailCode1.Location = New System.Drawing.Point(701, 41)
        Me.DetailCode1.MaxLength = 8
        Me.DetailCode1.Name = "DetailCode1"
        Me.DetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailCode1.Size = New System.Drawing.Size(90, 22)
        Me.DetailCode1.TabIndex = 74
        '
        'DetailDesc1
        '
        Me.DetailDesc1.AcceptsReturn = True
        Me.DetailDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc1.ForeColor = System.Drawing.Color.Blue
        Me.DetailDesc1.Location = New System.Drawing.Point(383, 41)
        Me.DetailDesc1.MaxLength = 0
        Me.DetailDesc1.Name = "DetailDesc1"
        Me.DetailDesc1.ReadOnly = True
        Me.DetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc1.Size = New System.Drawing.Size(312, 22)
        Me.DetailDesc1.TabIndex = 75
        Me.DetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailName1
        '
        Me.DetailName1.BackColor = System.Drawing.Color.Transparent
        Me.DetailName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName1.Location = New System.Drawing.Point(832, 41)
        Me.DetailName1.Name = "DetailName1"
        Me.DetailName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName1.Size = New System.Drawing.Size(77, 17)
        Me.DetailName1.TabIndex = 76
        Me.DetailName1.Text = " : مشتری"
        '
        'txtMohlat
        '
        Me.txtMohlat.AcceptsReturn = True
        Me.txtMohlat.BackColor = System.Drawing.Color.Ivory
        Me.txtMohlat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMohlat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMohlat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMohlat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMohlat.Location = New System.Drawing.Point(21, 14)
        Me.txtMohlat.MaxLength = 5
        Me.txtMohlat.Name = "txtMohlat"
        Me.txtMohlat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMohlat.Size = New System.Drawing.Size(71, 21)
        Me.txtMohlat.TabIndex = 73
        Me.txtMohlat.Text = "1"
        Me.txtMohlat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(98, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(79, 14)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = ":تأخیر بیشتر از"
        '
        'txtCredidays
        '
        Me.txtCredidays.AcceptsReturn = True
        Me.txtCredidays.BackColor = System.Drawing.Color.Ivory
        Me.txtCredidays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCredidays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCredidays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCredidays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCredidays.Location = New System.Drawing.Point(27, 57)
        Me.txtCredidays.MaxLength = 5
        Me.txtCredidays.Name = "txtCredidays"
        Me.txtCredidays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCredidays.Size = New System.Drawing.Size(43, 21)
        Me.txtCredidays.TabIndex = 71
        Me.txtCredidays.Text = "1"
        Me.txtCredidays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCredidays.Visible = False
        '
        'MskTodate
        '
        Me.MskTodate.AllowPromptAsInput = False
        Me.MskTodate.BackColor = System.Drawing.Color.Ivory
        Me.MskTodate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskTodate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskTodate.Location = New System.Drawing.Point(491, 14)
        Me.MskTodate.Mask = "####/##/##"
        Me.MskTodate.Name = "MskTodate"
        Me.MskTodate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskTodate.Size = New System.Drawing.Size(90, 21)
        Me.MskTodate.TabIndex = 65
        Me.MskTodate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'RdgCreditdays
        '
        Me.RdgCreditdays.EditValue = True
        Me.RdgCreditdays.Location = New System.Drawing.Point(21, 55)
        Me.RdgCreditdays.Name = "RdgCreditdays"
        Me.RdgCreditdays.Properties.Appearance.BackColor = System.Drawing.Color.Ivory
        Me.RdgCreditdays.Properties.Appearance.Options.UseBackColor = True
        Me.RdgCreditdays.Properties.Columns = 2
        Me.RdgCreditdays.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "همه"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "روز")})
        Me.RdgCreditdays.Size = New System.Drawing.Size(193, 26)
        Me.RdgCreditdays.TabIndex = 70
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(587, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = ": تا تاریخ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(220, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = ": مدت اعتبار فاکتور"
        '
        'mskFromDate
        '
        Me.mskFromDate.AllowPromptAsInput = False
        Me.mskFromDate.BackColor = System.Drawing.Color.Ivory
        Me.mskFromDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskFromDate.Location = New System.Drawing.Point(701, 14)
        Me.mskFromDate.Mask = "####/##/##"
        Me.mskFromDate.Name = "mskFromDate"
        Me.mskFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskFromDate.Size = New System.Drawing.Size(90, 21)
        Me.mskFromDate.TabIndex = 63
        Me.mskFromDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblRDate
        '
        Me.lblRDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRDate.AutoSize = True
        Me.lblRDate.BackColor = System.Drawing.Color.Transparent
        Me.lblRDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRDate.Location = New System.Drawing.Point(834, 17)
        Me.lblRDate.Name = "lblRDate"
        Me.lblRDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRDate.Size = New System.Drawing.Size(44, 14)
        Me.lblRDate.TabIndex = 64
        Me.lblRDate.Text = ": ارتاریخ"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ExpExcel)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdApplyAll)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CmbTypeGroups)
        Me.GroupBox1.Controls.Add(Me.CmdRet)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(403, 110)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "عملیات"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(301, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 14)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = ": تغییر همه به "
        '
        'CmbTypeGroups
        '
        Me.CmbTypeGroups.DisplayMember = "TGname"
        Me.CmbTypeGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeGroups.Location = New System.Drawing.Point(68, 66)
        Me.CmbTypeGroups.Name = "CmbTypeGroups"
        Me.CmbTypeGroups.Size = New System.Drawing.Size(227, 21)
        Me.CmbTypeGroups.TabIndex = 7
        Me.CmbTypeGroups.ValueMember = "TGCode"
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(299, 19)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(94, 31)
        Me.CmdRet.TabIndex = 2
        Me.CmdRet.Text = "باریابی"
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'FgList
        '
        Me.FgList.AllowFiltering = True
        Me.FgList.AutoClipboard = True
        Me.FgList.AutoGenerateColumns = False
        Me.FgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.FgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.FgList.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataOnly
        Me.FgList.Cols = 17
        Me.FgList.ColumnInfo = resources.GetString("FgList.ColumnInfo")
        Me.FgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.FgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.FgList.ExtendLastCol = True
        Me.FgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FgList.Location = New System.Drawing.Point(0, 0)
        Me.FgList.Name = "FgList"
        Me.FgList.NodeClosedPicture = Nothing
        Me.FgList.NodeOpenPicture = Nothing
        Me.FgList.OutlineCol = -1
        Me.FgList.Rows = 2
        Me.FgList.Size = New System.Drawing.Size(1325, 646)
        Me.FgList.StyleInfo = resources.GetString("FgList.StyleInfo")
        Me.FgList.TabIndex = 6
        Me.FgList.Tree.Indent = 18
        Me.FgList.TreeColor = System.Drawing.Color.DarkGray
        Me.FgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmFactsStatus
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1325, 780)
        Me.Controls.Add(Me.MainSplit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFactsStatus"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تغییر وضعیت فاکتورها"
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.Panel1.ResumeLayout(False)
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.ResumeLayout(False)
        Me.SecoundSplit.Panel1.ResumeLayout(False)
        Me.SecoundSplit.Panel2.ResumeLayout(False)
        CType(Me.SecoundSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecoundSplit.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.RdgCreditdays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents SecoundSplit As System.Windows.Forms.SplitContainer
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents MskTodate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents mskFromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents lblRDate As System.Windows.Forms.Label
    Friend WithEvents CmbTypeGroups As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtCredidays As System.Windows.Forms.TextBox
    Friend WithEvents RdgCreditdays As DevExpress.XtraEditors.RadioGroup
    Public WithEvents txtMohlat As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents CmdApplyAll As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents DetailCode1 As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc1 As System.Windows.Forms.TextBox
    Public WithEvents DetailName1 As System.Windows.Forms.Label
    Public WithEvents DetailCode2 As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc2 As System.Windows.Forms.TextBox
    Public WithEvents DetailName2 As System.Windows.Forms.Label
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
End Class
End Namespace
