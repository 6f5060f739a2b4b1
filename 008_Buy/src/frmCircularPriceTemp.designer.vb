<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCircularPriceTemp
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCircularPriceTemp))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPref = New System.Windows.Forms.TextBox()
        Me.TxtUserNameA = New System.Windows.Forms.TextBox()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtUserNameS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtUserA = New System.Windows.Forms.TextBox()
        Me.mskFromdate = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.mskTodate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtUserS = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mskindate = New System.Windows.Forms.MaskedTextBox()
        Me.chkProvider = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.HeaderNav = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.HeaderSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSimNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbFilter = New System.Windows.Forms.ToolStripButton()
        Me.TlbRemFilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbApply = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlexDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.FlexGood = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.GoodSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FlexPriceHistory = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.DetailSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.MenuDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuAddRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderNav.SuspendLayout()
        CType(Me.HeaderSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.FlexDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.FlexGood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexPriceHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        Me.MenuDoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.SplitContainer3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1097, 126)
        Me.Panel1.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label10)
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtPref)
        Me.SplitContainer3.Panel1.Controls.Add(Me.TxtUserNameA)
        Me.SplitContainer3.Panel1.Controls.Add(Me.CmbStatus)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtPId)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer3.Panel1.Controls.Add(Me.TxtUserNameS)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer3.Panel1.Controls.Add(Me.TxtUserA)
        Me.SplitContainer3.Panel1.Controls.Add(Me.mskFromdate)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainer3.Panel1.Controls.Add(Me.mskTodate)
        Me.SplitContainer3.Panel1.Controls.Add(Me.TxtUserS)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer3.Panel1.Controls.Add(Me.mskindate)
        Me.SplitContainer3.Panel1.Controls.Add(Me.chkProvider)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer3.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.HeaderNav)
        Me.SplitContainer3.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer3.Size = New System.Drawing.Size(1097, 126)
        Me.SplitContainer3.SplitterDistance = 77
        Me.SplitContainer3.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(403, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "شماره بخشنامه :"
        '
        'txtPref
        '
        Me.txtPref.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPref.BackColor = System.Drawing.SystemColors.Info
        Me.txtPref.Enabled = False
        Me.txtPref.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPref.Location = New System.Drawing.Point(297, 12)
        Me.txtPref.Name = "txtPref"
        Me.txtPref.Size = New System.Drawing.Size(100, 21)
        Me.txtPref.TabIndex = 5
        Me.txtPref.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtUserNameA
        '
        Me.TxtUserNameA.BackColor = System.Drawing.SystemColors.Info
        Me.TxtUserNameA.Enabled = False
        Me.TxtUserNameA.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtUserNameA.Location = New System.Drawing.Point(6, 43)
        Me.TxtUserNameA.Name = "TxtUserNameA"
        Me.TxtUserNameA.Size = New System.Drawing.Size(158, 26)
        Me.TxtUserNameA.TabIndex = 19
        '
        'CmbStatus
        '
        Me.CmbStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbStatus.BackColor = System.Drawing.SystemColors.Info
        Me.CmbStatus.DisplayMember = "classDesc"
        Me.CmbStatus.Enabled = False
        Me.CmbStatus.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"موقت", "اعمال شده"})
        Me.CmbStatus.Location = New System.Drawing.Point(755, 12)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbStatus.Size = New System.Drawing.Size(116, 22)
        Me.CmbStatus.TabIndex = 20
        Me.CmbStatus.Tag = "2"
        Me.CmbStatus.ValueMember = "classCode"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(1038, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "شماره :"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(877, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(48, 18)
        Me.Label9.TabIndex = 21
        Me.Label9.Tag = "2"
        Me.Label9.Text = "وضعیت:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPId
        '
        Me.txtPId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPId.BackColor = System.Drawing.SystemColors.Info
        Me.txtPId.Enabled = False
        Me.txtPId.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPId.Location = New System.Drawing.Point(931, 12)
        Me.txtPId.Name = "txtPId"
        Me.txtPId.Size = New System.Drawing.Size(101, 26)
        Me.txtPId.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(403, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "تا تاریخ:"
        '
        'TxtUserNameS
        '
        Me.TxtUserNameS.BackColor = System.Drawing.SystemColors.Info
        Me.TxtUserNameS.Enabled = False
        Me.TxtUserNameS.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtUserNameS.Location = New System.Drawing.Point(6, 11)
        Me.TxtUserNameS.Name = "TxtUserNameS"
        Me.TxtUserNameS.Size = New System.Drawing.Size(158, 26)
        Me.TxtUserNameS.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(649, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "از تاریخ :"
        '
        'TxtUserA
        '
        Me.TxtUserA.BackColor = System.Drawing.SystemColors.Info
        Me.TxtUserA.Enabled = False
        Me.TxtUserA.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtUserA.Location = New System.Drawing.Point(170, 44)
        Me.TxtUserA.Name = "TxtUserA"
        Me.TxtUserA.Size = New System.Drawing.Size(57, 26)
        Me.TxtUserA.TabIndex = 16
        '
        'mskFromdate
        '
        Me.mskFromdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskFromdate.BackColor = System.Drawing.SystemColors.Info
        Me.mskFromdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskFromdate.Location = New System.Drawing.Point(541, 48)
        Me.mskFromdate.Mask = "####/##/##"
        Me.mskFromdate.Name = "mskFromdate"
        Me.mskFromdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskFromdate.Size = New System.Drawing.Size(100, 21)
        Me.mskFromdate.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(228, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "اجرا کننده :"
        '
        'mskTodate
        '
        Me.mskTodate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskTodate.BackColor = System.Drawing.SystemColors.Info
        Me.mskTodate.Enabled = False
        Me.mskTodate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskTodate.Location = New System.Drawing.Point(297, 48)
        Me.mskTodate.Mask = "####/##/##"
        Me.mskTodate.Name = "mskTodate"
        Me.mskTodate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskTodate.Size = New System.Drawing.Size(100, 21)
        Me.mskTodate.TabIndex = 7
        '
        'TxtUserS
        '
        Me.TxtUserS.BackColor = System.Drawing.SystemColors.Info
        Me.TxtUserS.Enabled = False
        Me.TxtUserS.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtUserS.Location = New System.Drawing.Point(170, 12)
        Me.TxtUserS.Name = "TxtUserS"
        Me.TxtUserS.Size = New System.Drawing.Size(57, 26)
        Me.TxtUserS.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(647, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = " تاریخ بخشنامه :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(231, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "ثبت کننده :"
        '
        'mskindate
        '
        Me.mskindate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskindate.BackColor = System.Drawing.SystemColors.Info
        Me.mskindate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskindate.Location = New System.Drawing.Point(541, 13)
        Me.mskindate.Mask = "####/##/##"
        Me.mskindate.Name = "mskindate"
        Me.mskindate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskindate.Size = New System.Drawing.Size(100, 21)
        Me.mskindate.TabIndex = 2
        '
        'chkProvider
        '
        Me.chkProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProvider.Location = New System.Drawing.Point(755, 48)
        Me.chkProvider.Name = "chkProvider"
        Me.chkProvider.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.chkProvider.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkProvider.Properties.Appearance.Options.UseBackColor = True
        Me.chkProvider.Properties.Appearance.Options.UseFont = True
        Me.chkProvider.Properties.Appearance.Options.UseTextOptions = True
        Me.chkProvider.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkProvider.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.chkProvider.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkProvider.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.chkProvider.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkProvider.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.chkProvider.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkProvider.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.chkProvider.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.chkProvider.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.chkProvider.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.chkProvider.Size = New System.Drawing.Size(254, 20)
        Me.chkProvider.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(1015, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "تامین کننده :"
        '
        'HeaderNav
        '
        Me.HeaderNav.AddNewItem = Nothing
        Me.HeaderNav.BindingSource = Me.HeaderSource
        Me.HeaderNav.CanOverflow = False
        Me.HeaderNav.CountItem = Me.BindingNavigatorCountItem
        Me.HeaderNav.CountItemFormat = "از {0}"
        Me.HeaderNav.DeleteItem = Nothing
        Me.HeaderNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderNav.GripMargin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.HeaderNav.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HeaderNav.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.HeaderNav.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.TlbExcel, Me.ToolStripSeparator7, Me.ToolStripSave, Me.ToolStripSeparator1, Me.ToolStripNew, Me.ToolStripSeparator2, Me.ToolStripDelete, Me.ToolStripSeparator4, Me.ToolStripSimNew, Me.ToolStripSeparator3, Me.TlbLoad, Me.ToolStripSeparator5, Me.TlbFilter, Me.TlbRemFilter, Me.ToolStripSeparator6, Me.TlbApply, Me.ToolStripSplitButton1})
        Me.HeaderNav.Location = New System.Drawing.Point(0, 0)
        Me.HeaderNav.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.HeaderNav.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.HeaderNav.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.HeaderNav.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.HeaderNav.Name = "HeaderNav"
        Me.HeaderNav.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.HeaderNav.PositionItem = Me.BindingNavigatorPositionItem
        Me.HeaderNav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderNav.Size = New System.Drawing.Size(1097, 45)
        Me.HeaderNav.TabIndex = 10
        Me.HeaderNav.Text = "BindingNavigator1"
        '
        'HeaderSource
        '
        Me.HeaderSource.AllowNew = False
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 42)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveFirstItem.AutoToolTip = False
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 42)
        Me.BindingNavigatorMoveFirstItem.Text = "اولین"
        Me.BindingNavigatorMoveFirstItem.ToolTipText = " اولین"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMovePreviousItem.AutoToolTip = False
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(36, 42)
        Me.BindingNavigatorMovePreviousItem.Text = "قبلی"
        Me.BindingNavigatorMovePreviousItem.ToolTipText = " قبلی"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 45)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 45)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveNextItem.AutoToolTip = False
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(36, 42)
        Me.BindingNavigatorMoveNextItem.Text = "بعدی"
        Me.BindingNavigatorMoveNextItem.ToolTipText = " بعدی"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveLastItem.AutoToolTip = False
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 42)
        Me.BindingNavigatorMoveLastItem.Text = "آخرین"
        Me.BindingNavigatorMoveLastItem.ToolTipText = " آخرین"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 45)
        '
        'TlbExcel
        '
        Me.TlbExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbExcel.Image = CType(resources.GetObject("TlbExcel.Image"), System.Drawing.Image)
        Me.TlbExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlbExcel.Name = "TlbExcel"
        Me.TlbExcel.Size = New System.Drawing.Size(36, 42)
        Me.TlbExcel.Text = "اکسل"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 45)
        '
        'ToolStripSave
        '
        Me.ToolStripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolStripSave.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(36, 42)
        Me.ToolStripSave.Text = "ToolStripButton1"
        Me.ToolStripSave.ToolTipText = "ذخیره"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 45)
        '
        'ToolStripNew
        '
        Me.ToolStripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripNew.Image = CType(resources.GetObject("ToolStripNew.Image"), System.Drawing.Image)
        Me.ToolStripNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripNew.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolStripNew.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripNew.Name = "ToolStripNew"
        Me.ToolStripNew.Size = New System.Drawing.Size(36, 42)
        Me.ToolStripNew.Text = "ToolStripButton1"
        Me.ToolStripNew.ToolTipText = "جدید"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 45)
        '
        'ToolStripDelete
        '
        Me.ToolStripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDelete.Image = CType(resources.GetObject("ToolStripDelete.Image"), System.Drawing.Image)
        Me.ToolStripDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDelete.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolStripDelete.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripDelete.Name = "ToolStripDelete"
        Me.ToolStripDelete.Size = New System.Drawing.Size(36, 42)
        Me.ToolStripDelete.Text = "ToolStripButton2"
        Me.ToolStripDelete.ToolTipText = "حذف"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 45)
        '
        'ToolStripSimNew
        '
        Me.ToolStripSimNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSimNew.Image = CType(resources.GetObject("ToolStripSimNew.Image"), System.Drawing.Image)
        Me.ToolStripSimNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSimNew.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolStripSimNew.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripSimNew.Name = "ToolStripSimNew"
        Me.ToolStripSimNew.Size = New System.Drawing.Size(36, 42)
        Me.ToolStripSimNew.Text = "ثبت مشابه"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 45)
        '
        'TlbLoad
        '
        Me.TlbLoad.AutoSize = False
        Me.TlbLoad.Image = CType(resources.GetObject("TlbLoad.Image"), System.Drawing.Image)
        Me.TlbLoad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbLoad.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TlbLoad.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.TlbLoad.Name = "TlbLoad"
        Me.TlbLoad.Size = New System.Drawing.Size(36, 42)
        Me.TlbLoad.ToolTipText = "بازيابي"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 45)
        '
        'TlbFilter
        '
        Me.TlbFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbFilter.Image = CType(resources.GetObject("TlbFilter.Image"), System.Drawing.Image)
        Me.TlbFilter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbFilter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TlbFilter.Name = "TlbFilter"
        Me.TlbFilter.Size = New System.Drawing.Size(36, 42)
        Me.TlbFilter.Text = "فیلتر کردن محدوده اسناد"
        Me.TlbFilter.ToolTipText = "برای تمرکز روی اسناد ثبت شده می توانید فیلتر های مختلف را همانند پارامتر های گزا" &
    "رش استفاده کرد"
        '
        'TlbRemFilter
        '
        Me.TlbRemFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbRemFilter.Image = CType(resources.GetObject("TlbRemFilter.Image"), System.Drawing.Image)
        Me.TlbRemFilter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbRemFilter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TlbRemFilter.Name = "TlbRemFilter"
        Me.TlbRemFilter.Size = New System.Drawing.Size(36, 42)
        Me.TlbRemFilter.Text = "برداشتن فیلتر  محدوده اسناد"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 45)
        '
        'TlbApply
        '
        Me.TlbApply.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbApply.Image = CType(resources.GetObject("TlbApply.Image"), System.Drawing.Image)
        Me.TlbApply.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbApply.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TlbApply.Margin = New System.Windows.Forms.Padding(0, 1, 30, 2)
        Me.TlbApply.Name = "TlbApply"
        Me.TlbApply.Size = New System.Drawing.Size(36, 42)
        Me.TlbApply.Text = "TlbApply"
        Me.TlbApply.ToolTipText = "اعمال قیمت"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(36, 42)
        Me.ToolStripSplitButton1.Text = "TlbImport"
        Me.ToolStripSplitButton1.ToolTipText = "خواندن از اکسل"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label2.Location = New System.Drawing.Point(-189, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "شماره بخشنامه:"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlexDetail)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(1097, 536)
        Me.SplitContainer1.SplitterDistance = 643
        Me.SplitContainer1.TabIndex = 1
        '
        'FlexDetail
        '
        Me.FlexDetail.AllowDelete = True
        Me.FlexDetail.AutoClipboard = True
        Me.FlexDetail.AutoGenerateColumns = False
        Me.FlexDetail.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.FlexDetail.BackColor = System.Drawing.Color.GhostWhite
        Me.FlexDetail.BackColorAlternate = System.Drawing.Color.Lavender
        Me.FlexDetail.ColumnInfo = resources.GetString("FlexDetail.ColumnInfo")
        Me.FlexDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexDetail.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.FlexDetail.ExtendLastCol = True
        Me.FlexDetail.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FlexDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlexDetail.Location = New System.Drawing.Point(0, 0)
        Me.FlexDetail.Name = "FlexDetail"
        Me.FlexDetail.NodeClosedPicture = Nothing
        Me.FlexDetail.NodeOpenPicture = Nothing
        Me.FlexDetail.OutlineCol = -1
        Me.FlexDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlexDetail.Rows = 1
        Me.FlexDetail.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.ShowScrollTips
        Me.FlexDetail.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexDetail.Size = New System.Drawing.Size(643, 536)
        Me.FlexDetail.StyleInfo = resources.GetString("FlexDetail.StyleInfo")
        Me.FlexDetail.TabBehavior = C1.Win.C1FlexGrid.Classic.TabBehaviorSettings.flexTabCells
        Me.FlexDetail.TabIndex = 0
        Me.FlexDetail.Tree.Indent = 18
        Me.FlexDetail.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.AutoScroll = True
        Me.SplitContainer2.Panel1.Controls.Add(Me.FlexGood)
        Me.SplitContainer2.Panel1MinSize = 20
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.AutoScroll = True
        Me.SplitContainer2.Panel2.Controls.Add(Me.FlexPriceHistory)
        Me.SplitContainer2.Panel2MinSize = 20
        Me.SplitContainer2.Size = New System.Drawing.Size(450, 536)
        Me.SplitContainer2.SplitterDistance = 310
        Me.SplitContainer2.TabIndex = 1
        '
        'FlexGood
        '
        Me.FlexGood.AllowFiltering = True
        Me.FlexGood.AutoClipboard = True
        Me.FlexGood.AutoGenerateColumns = False
        Me.FlexGood.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.FlexGood.AutoSearchDelay = 5.0R
        Me.FlexGood.BackColorAlternate = System.Drawing.SystemColors.Info
        Me.FlexGood.Cols = 4
        Me.FlexGood.ColumnInfo = resources.GetString("FlexGood.ColumnInfo")
        Me.FlexGood.DataSource = Me.GoodSource
        Me.FlexGood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexGood.ExtendLastCol = True
        Me.FlexGood.FixedCols = 0
        Me.FlexGood.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FlexGood.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlexGood.Location = New System.Drawing.Point(0, 0)
        Me.FlexGood.Name = "FlexGood"
        Me.FlexGood.NodeClosedPicture = Nothing
        Me.FlexGood.NodeOpenPicture = Nothing
        Me.FlexGood.OutlineCol = -1
        Me.FlexGood.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlexGood.Rows = 1
        Me.FlexGood.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexGood.Size = New System.Drawing.Size(450, 310)
        Me.FlexGood.StyleInfo = resources.GetString("FlexGood.StyleInfo")
        Me.FlexGood.TabIndex = 0
        Me.FlexGood.Tree.Indent = 18
        Me.FlexGood.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexGood.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'GoodSource
        '
        Me.GoodSource.AllowNew = False
        '
        'FlexPriceHistory
        '
        Me.FlexPriceHistory.AutoClipboard = True
        Me.FlexPriceHistory.AutoGenerateColumns = False
        Me.FlexPriceHistory.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.FlexPriceHistory.BackColorAlternate = System.Drawing.SystemColors.Info
        Me.FlexPriceHistory.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataAndColumnHeaders
        Me.FlexPriceHistory.Cols = 6
        Me.FlexPriceHistory.ColumnInfo = resources.GetString("FlexPriceHistory.ColumnInfo")
        Me.FlexPriceHistory.DataSource = Me.GoodSource
        Me.FlexPriceHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexPriceHistory.ExtendLastCol = True
        Me.FlexPriceHistory.FixedCols = 0
        Me.FlexPriceHistory.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FlexPriceHistory.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlexPriceHistory.Location = New System.Drawing.Point(0, 0)
        Me.FlexPriceHistory.Name = "FlexPriceHistory"
        Me.FlexPriceHistory.NodeClosedPicture = Nothing
        Me.FlexPriceHistory.NodeOpenPicture = Nothing
        Me.FlexPriceHistory.OutlineCol = -1
        Me.FlexPriceHistory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlexPriceHistory.Rows = 1
        Me.FlexPriceHistory.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.ShowScrollTips
        Me.FlexPriceHistory.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexPriceHistory.Size = New System.Drawing.Size(450, 222)
        Me.FlexPriceHistory.StyleInfo = resources.GetString("FlexPriceHistory.StyleInfo")
        Me.FlexPriceHistory.TabIndex = 1
        Me.FlexPriceHistory.Tree.Indent = 18
        Me.FlexPriceHistory.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexPriceHistory.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'DetailSource
        '
        Me.DetailSource.AllowNew = False
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.Panel1)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1097, 664)
        Me.SplitMain.SplitterDistance = 126
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 2
        '
        'MenuDoc
        '
        Me.MenuDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAddRow, Me.MnuCopy, Me.MnuPaste, Me.MnuCut, Me.MnuDel, Me.MnuUp, Me.MnuDown})
        Me.MenuDoc.Name = "MenuDoc"
        Me.MenuDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuDoc.Size = New System.Drawing.Size(127, 158)
        '
        'MnuAddRow
        '
        Me.MnuAddRow.Image = CType(resources.GetObject("MnuAddRow.Image"), System.Drawing.Image)
        Me.MnuAddRow.Name = "MnuAddRow"
        Me.MnuAddRow.Size = New System.Drawing.Size(126, 22)
        Me.MnuAddRow.Text = "سطر خالی"
        '
        'MnuCopy
        '
        Me.MnuCopy.Image = CType(resources.GetObject("MnuCopy.Image"), System.Drawing.Image)
        Me.MnuCopy.Name = "MnuCopy"
        Me.MnuCopy.Size = New System.Drawing.Size(126, 22)
        Me.MnuCopy.Text = "کپی"
        '
        'MnuPaste
        '
        Me.MnuPaste.Image = CType(resources.GetObject("MnuPaste.Image"), System.Drawing.Image)
        Me.MnuPaste.Name = "MnuPaste"
        Me.MnuPaste.Size = New System.Drawing.Size(126, 22)
        Me.MnuPaste.Text = "چسباندن"
        '
        'MnuCut
        '
        Me.MnuCut.Image = CType(resources.GetObject("MnuCut.Image"), System.Drawing.Image)
        Me.MnuCut.Name = "MnuCut"
        Me.MnuCut.Size = New System.Drawing.Size(126, 22)
        Me.MnuCut.Text = "برش"
        '
        'MnuDel
        '
        Me.MnuDel.Image = CType(resources.GetObject("MnuDel.Image"), System.Drawing.Image)
        Me.MnuDel.Name = "MnuDel"
        Me.MnuDel.Size = New System.Drawing.Size(126, 22)
        Me.MnuDel.Text = "حذف"
        '
        'MnuUp
        '
        Me.MnuUp.Name = "MnuUp"
        Me.MnuUp.Size = New System.Drawing.Size(126, 22)
        Me.MnuUp.Text = "بالا"
        '
        'MnuDown
        '
        Me.MnuDown.Name = "MnuDown"
        Me.MnuDown.Size = New System.Drawing.Size(126, 22)
        Me.MnuDown.Text = "پایین"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmCircularPriceTemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1097, 664)
        Me.Controls.Add(Me.SplitMain)
        Me.Name = "frmCircularPriceTemp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderNav.ResumeLayout(False)
        Me.HeaderNav.PerformLayout()
        CType(Me.HeaderSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.FlexDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.FlexGood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexPriceHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel1.PerformLayout()
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.MenuDoc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As Windows.Forms.SplitContainer
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents txtPref As Windows.Forms.TextBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents txtPId As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents mskTodate As Windows.Forms.MaskedTextBox
    Friend WithEvents mskFromdate As Windows.Forms.MaskedTextBox
    Friend WithEvents HeaderSource As Windows.Forms.BindingSource
    Friend WithEvents DetailSource As Windows.Forms.BindingSource
    Friend WithEvents GoodSource As Windows.Forms.BindingSource
    Friend WithEvents HeaderNav As Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents FlexDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents FlexGood As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents mskindate As Windows.Forms.MaskedTextBox
    Friend WithEvents ToolStripNew As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSave As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDelete As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSimNew As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As Windows.Forms.ToolStripSeparator
    Public WithEvents TlbLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label5 As Windows.Forms.Label
    Private WithEvents chkProvider As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents TlbFilter As Windows.Forms.ToolStripButton
    Friend WithEvents TlbRemFilter As Windows.Forms.ToolStripButton
    Friend WithEvents TxtUserA As Windows.Forms.TextBox
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents TxtUserS As Windows.Forms.TextBox
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents TlbApply As Windows.Forms.ToolStripButton
    Friend WithEvents TxtUserNameA As Windows.Forms.TextBox
    Friend WithEvents TxtUserNameS As Windows.Forms.TextBox
    Friend WithEvents CmbStatus As Windows.Forms.ComboBox
    Public WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents SplitContainer2 As Windows.Forms.SplitContainer
    Friend WithEvents FlexPriceHistory As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents TlbExcel As Windows.Forms.ToolStripButton
    Friend WithEvents SplitMain As Windows.Forms.SplitContainer
    Friend WithEvents ToolStripSeparator7 As Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer3 As Windows.Forms.SplitContainer
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents MenuDoc As Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuAddRow As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCopy As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPaste As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCut As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDel As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuUp As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDown As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton1 As Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As Windows.Forms.OpenFileDialog
End Class
