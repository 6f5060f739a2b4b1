<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyncDocs
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSyncDocs))
        Me.CmdSync = New System.Windows.Forms.Button()
        Me.txtDatabaseNameS = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtPassD = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtUserD = New System.Windows.Forms.TextBox()
        Me.txtDatabaseNameD = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDdb = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtPassS = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtUserS = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSdb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbinv = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmbDetailCode2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtFinancYear = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MskDateTo = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MskDateFrom = New System.Windows.Forms.MaskedTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CmdCut = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.TabSync = New System.Windows.Forms.TabControl()
        Me.TabComp = New System.Windows.Forms.TabPage()
        Me.TabAll = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CmdSyncSchemaAll = New System.Windows.Forms.Button()
        Me.CmdSyncDataAll = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmdSyncSchemaLog = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CmdSyncSchemaNoDep = New System.Windows.Forms.Button()
        Me.CmdSyncSchema = New System.Windows.Forms.Button()
        Me.LblState = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkLogins = New System.Windows.Forms.CheckBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabSync.SuspendLayout()
        Me.TabComp.SuspendLayout()
        Me.TabAll.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSync
        '
        Me.CmdSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSync.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSync.Image = CType(resources.GetObject("CmdSync.Image"), System.Drawing.Image)
        Me.CmdSync.Location = New System.Drawing.Point(734, 20)
        Me.CmdSync.Name = "CmdSync"
        Me.CmdSync.Size = New System.Drawing.Size(148, 36)
        Me.CmdSync.TabIndex = 0
        Me.CmdSync.Text = "انتقال اسناد مالی و اطلاعات"
        Me.CmdSync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSync.UseVisualStyleBackColor = True
        '
        'txtDatabaseNameS
        '
        Me.txtDatabaseNameS.Enabled = False
        Me.txtDatabaseNameS.Location = New System.Drawing.Point(172, 17)
        Me.txtDatabaseNameS.Name = "txtDatabaseNameS"
        Me.txtDatabaseNameS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDatabaseNameS.Size = New System.Drawing.Size(167, 21)
        Me.txtDatabaseNameS.TabIndex = 1
        Me.txtDatabaseNameS.Text = "backup\sql2008"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1003, 138)
        Me.SplitContainer1.SplitterDistance = 483
        Me.SplitContainer1.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TxtPassD)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TxtUserD)
        Me.GroupBox2.Controls.Add(Me.txtDatabaseNameD)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDdb)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(483, 138)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بانک مقصد"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(229, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "کلمه عبور"
        '
        'TxtPassD
        '
        Me.TxtPassD.Location = New System.Drawing.Point(10, 102)
        Me.TxtPassD.Name = "TxtPassD"
        Me.TxtPassD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPassD.Size = New System.Drawing.Size(164, 21)
        Me.TxtPassD.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(232, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "نام کاربری"
        '
        'TxtUserD
        '
        Me.TxtUserD.Location = New System.Drawing.Point(10, 73)
        Me.TxtUserD.Name = "TxtUserD"
        Me.TxtUserD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtUserD.Size = New System.Drawing.Size(164, 21)
        Me.TxtUserD.TabIndex = 15
        Me.TxtUserD.Text = "sa"
        '
        'txtDatabaseNameD
        '
        Me.txtDatabaseNameD.Enabled = False
        Me.txtDatabaseNameD.Location = New System.Drawing.Point(10, 17)
        Me.txtDatabaseNameD.Name = "txtDatabaseNameD"
        Me.txtDatabaseNameD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDatabaseNameD.Size = New System.Drawing.Size(164, 21)
        Me.txtDatabaseNameD.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(229, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "نام بانک اطلاعاتی"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(226, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "نام سرور"
        '
        'txtDdb
        '
        Me.txtDdb.Enabled = False
        Me.txtDdb.Location = New System.Drawing.Point(10, 46)
        Me.txtDdb.Name = "txtDdb"
        Me.txtDdb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDdb.Size = New System.Drawing.Size(164, 21)
        Me.txtDdb.TabIndex = 1
        Me.txtDdb.Text = "misdbv"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtPassS)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TxtUserS)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtSdb)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDatabaseNameS)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkGreen
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(516, 138)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "بانک مبدا"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(458, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "کلمه عبور"
        '
        'TxtPassS
        '
        Me.TxtPassS.Location = New System.Drawing.Point(172, 102)
        Me.TxtPassS.Name = "TxtPassS"
        Me.TxtPassS.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPassS.Size = New System.Drawing.Size(167, 21)
        Me.TxtPassS.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(457, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "نام کاربری"
        '
        'TxtUserS
        '
        Me.TxtUserS.Location = New System.Drawing.Point(172, 73)
        Me.TxtUserS.Name = "TxtUserS"
        Me.TxtUserS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtUserS.Size = New System.Drawing.Size(167, 21)
        Me.TxtUserS.TabIndex = 11
        Me.TxtUserS.Text = "sa"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(422, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "نام بانک اطلاعاتی"
        '
        'txtSdb
        '
        Me.txtSdb.Enabled = False
        Me.txtSdb.Location = New System.Drawing.Point(172, 46)
        Me.txtSdb.Name = "txtSdb"
        Me.txtSdb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSdb.Size = New System.Drawing.Size(167, 21)
        Me.txtSdb.TabIndex = 0
        Me.txtSdb.Text = "misdb"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(462, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "نام سرور"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(320, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = ": شعبه"
        '
        'cmbinv
        '
        Me.cmbinv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbinv.FormattingEnabled = True
        Me.cmbinv.Location = New System.Drawing.Point(207, 14)
        Me.cmbinv.Name = "cmbinv"
        Me.cmbinv.Size = New System.Drawing.Size(106, 21)
        Me.cmbinv.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmbDetailCode2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtFinancYear)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.MskDateTo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.MskDateFrom)
        Me.Panel1.Controls.Add(Me.cmbinv)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1003, 54)
        Me.Panel1.TabIndex = 13
        '
        'CmbDetailCode2
        '
        Me.CmbDetailCode2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbDetailCode2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDetailCode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDetailCode2.FormattingEnabled = True
        Me.CmbDetailCode2.Location = New System.Drawing.Point(6, 14)
        Me.CmbDetailCode2.Name = "CmbDetailCode2"
        Me.CmbDetailCode2.Size = New System.Drawing.Size(139, 21)
        Me.CmbDetailCode2.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(151, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = ": ویزیتور"
        '
        'TxtFinancYear
        '
        Me.TxtFinancYear.AcceptsReturn = True
        Me.TxtFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFinancYear.ForeColor = System.Drawing.Color.Black
        Me.TxtFinancYear.Location = New System.Drawing.Point(676, 12)
        Me.TxtFinancYear.MaxLength = 4
        Me.TxtFinancYear.Name = "TxtFinancYear"
        Me.TxtFinancYear.ReadOnly = True
        Me.TxtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFinancYear.Size = New System.Drawing.Size(62, 21)
        Me.TxtFinancYear.TabIndex = 20
        Me.TxtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(744, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(51, 14)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = ": سال مالي "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(456, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = ": تا تاریخ  "
        '
        'MskDateTo
        '
        Me.MskDateTo.AllowPromptAsInput = False
        Me.MskDateTo.BackColor = System.Drawing.Color.White
        Me.MskDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskDateTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskDateTo.ForeColor = System.Drawing.Color.Black
        Me.MskDateTo.Location = New System.Drawing.Point(376, 12)
        Me.MskDateTo.Mask = "####/##/##"
        Me.MskDateTo.Name = "MskDateTo"
        Me.MskDateTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskDateTo.Size = New System.Drawing.Size(74, 21)
        Me.MskDateTo.TabIndex = 18
        Me.MskDateTo.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(595, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = ": تاریخ سند از  "
        '
        'MskDateFrom
        '
        Me.MskDateFrom.AllowPromptAsInput = False
        Me.MskDateFrom.BackColor = System.Drawing.Color.White
        Me.MskDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskDateFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskDateFrom.ForeColor = System.Drawing.Color.Black
        Me.MskDateFrom.Location = New System.Drawing.Point(515, 12)
        Me.MskDateFrom.Mask = "####/##/##"
        Me.MskDateFrom.Name = "MskDateFrom"
        Me.MskDateFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskDateFrom.Size = New System.Drawing.Size(74, 21)
        Me.MskDateFrom.TabIndex = 15
        Me.MskDateFrom.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.TabSync)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 301)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1003, 108)
        Me.Panel2.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CmdCut)
        Me.GroupBox3.Controls.Add(Me.cmdCancel)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(99, 108)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        '
        'CmdCut
        '
        Me.CmdCut.Enabled = False
        Me.CmdCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdCut.Image = CType(resources.GetObject("CmdCut.Image"), System.Drawing.Image)
        Me.CmdCut.Location = New System.Drawing.Point(7, 62)
        Me.CmdCut.Name = "CmdCut"
        Me.CmdCut.Size = New System.Drawing.Size(81, 36)
        Me.CmdCut.TabIndex = 35
        Me.CmdCut.Text = "انصراف دریافت"
        Me.CmdCut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCut.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(7, 14)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(81, 36)
        Me.cmdCancel.TabIndex = 32
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'TabSync
        '
        Me.TabSync.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabSync.Controls.Add(Me.TabComp)
        Me.TabSync.Controls.Add(Me.TabAll)
        Me.TabSync.Dock = System.Windows.Forms.DockStyle.Right
        Me.TabSync.Location = New System.Drawing.Point(105, 0)
        Me.TabSync.Name = "TabSync"
        Me.TabSync.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabSync.RightToLeftLayout = True
        Me.TabSync.SelectedIndex = 0
        Me.TabSync.Size = New System.Drawing.Size(898, 108)
        Me.TabSync.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabSync.TabIndex = 36
        '
        'TabComp
        '
        Me.TabComp.Controls.Add(Me.CmdSync)
        Me.TabComp.Location = New System.Drawing.Point(4, 25)
        Me.TabComp.Name = "TabComp"
        Me.TabComp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabComp.Size = New System.Drawing.Size(890, 79)
        Me.TabComp.TabIndex = 0
        Me.TabComp.Text = "انتقال"
        Me.TabComp.UseVisualStyleBackColor = True
        '
        'TabAll
        '
        Me.TabAll.Controls.Add(Me.GroupBox6)
        Me.TabAll.Controls.Add(Me.GroupBox5)
        Me.TabAll.Controls.Add(Me.GroupBox4)
        Me.TabAll.Location = New System.Drawing.Point(4, 25)
        Me.TabAll.Name = "TabAll"
        Me.TabAll.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAll.Size = New System.Drawing.Size(890, 79)
        Me.TabAll.TabIndex = 1
        Me.TabAll.Text = "انتقال بانک"
        Me.TabAll.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CmdSyncSchemaAll)
        Me.GroupBox6.Controls.Add(Me.CmdSyncDataAll)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.ForeColor = System.Drawing.Color.ForestGreen
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(355, 67)
        Me.GroupBox6.TabIndex = 44
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "کلی"
        '
        'CmdSyncSchemaAll
        '
        Me.CmdSyncSchemaAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSyncSchemaAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CmdSyncSchemaAll.Image = CType(resources.GetObject("CmdSyncSchemaAll.Image"), System.Drawing.Image)
        Me.CmdSyncSchemaAll.Location = New System.Drawing.Point(167, 14)
        Me.CmdSyncSchemaAll.Name = "CmdSyncSchemaAll"
        Me.CmdSyncSchemaAll.Size = New System.Drawing.Size(182, 36)
        Me.CmdSyncSchemaAll.TabIndex = 40
        Me.CmdSyncSchemaAll.Text = "یکسان سازی ساختار بر اساس مبدا"
        Me.CmdSyncSchemaAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.CmdSyncSchemaAll, resources.GetString("CmdSyncSchemaAll.ToolTip"))
        Me.CmdSyncSchemaAll.UseVisualStyleBackColor = True
        '
        'CmdSyncDataAll
        '
        Me.CmdSyncDataAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSyncDataAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CmdSyncDataAll.Image = CType(resources.GetObject("CmdSyncDataAll.Image"), System.Drawing.Image)
        Me.CmdSyncDataAll.Location = New System.Drawing.Point(6, 14)
        Me.CmdSyncDataAll.Name = "CmdSyncDataAll"
        Me.CmdSyncDataAll.Size = New System.Drawing.Size(155, 36)
        Me.CmdSyncDataAll.TabIndex = 39
        Me.CmdSyncDataAll.Text = "کپی کردن بانک مبدا"
        Me.CmdSyncDataAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.CmdSyncDataAll, "در این حالت عین بانک مبدا به بانک مقصد منتقل می گردد مفید برای زمانیکه نیاز به پشتیبان گیری یا ت" & _
                "هیه بانک اطلاعات با تمام مشخصه بانک مبدا باشد")
        Me.CmdSyncDataAll.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CmdSyncSchemaLog)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GroupBox5.Location = New System.Drawing.Point(365, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(166, 67)
        Me.GroupBox5.TabIndex = 43
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "تحلیل"
        '
        'CmdSyncSchemaLog
        '
        Me.CmdSyncSchemaLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSyncSchemaLog.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CmdSyncSchemaLog.Image = CType(resources.GetObject("CmdSyncSchemaLog.Image"), System.Drawing.Image)
        Me.CmdSyncSchemaLog.Location = New System.Drawing.Point(5, 17)
        Me.CmdSyncSchemaLog.Name = "CmdSyncSchemaLog"
        Me.CmdSyncSchemaLog.Size = New System.Drawing.Size(155, 36)
        Me.CmdSyncSchemaLog.TabIndex = 41
        Me.CmdSyncSchemaLog.Text = "تحلیل تغییرات و ایجاد تغییرات"
        Me.CmdSyncSchemaLog.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.CmdSyncSchemaLog, "در این حالت عین بانک مبدا به بانک مقصد منتقل می گردد مفید برای زمانیکه نیاز به پشتیبان گیری یا ت" & _
                "هیه بانک اطلاعات با تمام مشخصه بانک مبدا باشد")
        Me.CmdSyncSchemaLog.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmdSyncSchemaNoDep)
        Me.GroupBox4.Controls.Add(Me.CmdSyncSchema)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.HotPink
        Me.GroupBox4.Location = New System.Drawing.Point(533, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(351, 65)
        Me.GroupBox4.TabIndex = 42
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "انتخابی"
        '
        'CmdSyncSchemaNoDep
        '
        Me.CmdSyncSchemaNoDep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSyncSchemaNoDep.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CmdSyncSchemaNoDep.Image = CType(resources.GetObject("CmdSyncSchemaNoDep.Image"), System.Drawing.Image)
        Me.CmdSyncSchemaNoDep.Location = New System.Drawing.Point(4, 14)
        Me.CmdSyncSchemaNoDep.Name = "CmdSyncSchemaNoDep"
        Me.CmdSyncSchemaNoDep.Size = New System.Drawing.Size(169, 36)
        Me.CmdSyncSchemaNoDep.TabIndex = 39
        Me.CmdSyncSchemaNoDep.Text = "یکسان سازی ساختار بدون وابستگی"
        Me.CmdSyncSchemaNoDep.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.CmdSyncSchemaNoDep, resources.GetString("CmdSyncSchemaNoDep.ToolTip"))
        Me.CmdSyncSchemaNoDep.UseVisualStyleBackColor = True
        '
        'CmdSyncSchema
        '
        Me.CmdSyncSchema.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSyncSchema.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSyncSchema.Image = CType(resources.GetObject("CmdSyncSchema.Image"), System.Drawing.Image)
        Me.CmdSyncSchema.Location = New System.Drawing.Point(178, 14)
        Me.CmdSyncSchema.Name = "CmdSyncSchema"
        Me.CmdSyncSchema.Size = New System.Drawing.Size(169, 36)
        Me.CmdSyncSchema.TabIndex = 38
        Me.CmdSyncSchema.Text = "یکسان سازی ساختار با وابستگی"
        Me.CmdSyncSchema.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.CmdSyncSchema, resources.GetString("CmdSyncSchema.ToolTip"))
        Me.CmdSyncSchema.UseVisualStyleBackColor = True
        '
        'LblState
        '
        Me.LblState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblState.Location = New System.Drawing.Point(259, 0)
        Me.LblState.Name = "LblState"
        Me.LblState.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblState.Size = New System.Drawing.Size(744, 69)
        Me.LblState.TabIndex = 33
        Me.LblState.Text = "وضعیت"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 54)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.ChkLogins)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ProgressBar1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LblState)
        Me.SplitContainer2.Size = New System.Drawing.Size(1003, 247)
        Me.SplitContainer2.SplitterDistance = 138
        Me.SplitContainer2.TabIndex = 41
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 72)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(994, 27)
        Me.ProgressBar1.Step = 5
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 34
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ChkLogins
        '
        Me.ChkLogins.AutoSize = True
        Me.ChkLogins.Location = New System.Drawing.Point(20, 12)
        Me.ChkLogins.Name = "ChkLogins"
        Me.ChkLogins.Size = New System.Drawing.Size(235, 17)
        Me.ChkLogins.TabIndex = 35
        Me.ChkLogins.Text = "انتقال تمامی لاگین ها و کاربران بانک اطلاعاتی"
        Me.ChkLogins.UseVisualStyleBackColor = True
        '
        'frmSyncDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 409)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSyncDocs"
        Me.Text = "انتقال اسناد مالی و کلیه اطلاعات مرتبط"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabSync.ResumeLayout(False)
        Me.TabComp.ResumeLayout(False)
        Me.TabAll.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdSync As System.Windows.Forms.Button
    Friend WithEvents txtDatabaseNameS As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDdb As System.Windows.Forms.TextBox
    Friend WithEvents txtSdb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbinv As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseNameD As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents LblState As System.Windows.Forms.Label
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents CmdCut As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabSync As System.Windows.Forms.TabControl
    Friend WithEvents TabComp As System.Windows.Forms.TabPage
    Friend WithEvents TabAll As System.Windows.Forms.TabPage
    Friend WithEvents CmdSyncDataAll As System.Windows.Forms.Button
    Friend WithEvents CmdSyncSchema As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents MskDateTo As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents MskDateFrom As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbDetailCode2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPassS As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtUserS As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtPassD As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtUserD As System.Windows.Forms.TextBox
    Friend WithEvents CmdSyncSchemaAll As System.Windows.Forms.Button
    Friend WithEvents CmdSyncSchemaLog As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSyncSchemaNoDep As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkLogins As System.Windows.Forms.CheckBox
End Class
