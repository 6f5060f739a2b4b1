<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBCircularWithCredit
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBCircularWithCredit))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.CmdSet = New System.Windows.Forms.Button()
    Me.txtDef = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.chkProvider = New DevExpress.XtraEditors.CheckedComboBoxEdit()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.mskindate = New System.Windows.Forms.MaskedTextBox()
    Me.Label6 = New System.Windows.Forms.Label()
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
    Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripNew = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripDelete = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripSimNew = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
    Me.TlbLoad = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.TlbFilter = New System.Windows.Forms.ToolStripButton()
    Me.TlbRemFilter = New System.Windows.Forms.ToolStripButton()
    Me.TlbExcel = New System.Windows.Forms.ToolStripButton()
    Me.mskTodate = New System.Windows.Forms.MaskedTextBox()
    Me.mskFromdate = New System.Windows.Forms.MaskedTextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtAref = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtAId = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.FlexDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
    Me.FlexGood = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
    Me.GoodSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.DetailSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.opnFilter = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
    Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
    Me.Panel1.SuspendLayout()
    CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.HeaderNav, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.HeaderNav.SuspendLayout()
    CType(Me.HeaderSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    CType(Me.FlexDetail, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.FlexGood, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GoodSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DetailSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.opnFilter, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.CmdSet)
    Me.Panel1.Controls.Add(Me.txtDef)
    Me.Panel1.Controls.Add(Me.Label9)
    Me.Panel1.Controls.Add(Me.Label8)
    Me.Panel1.Controls.Add(Me.chkProvider)
    Me.Panel1.Controls.Add(Me.Label7)
    Me.Panel1.Controls.Add(Me.mskindate)
    Me.Panel1.Controls.Add(Me.Label6)
    Me.Panel1.Controls.Add(Me.HeaderNav)
    Me.Panel1.Controls.Add(Me.mskTodate)
    Me.Panel1.Controls.Add(Me.mskFromdate)
    Me.Panel1.Controls.Add(Me.Label5)
    Me.Panel1.Controls.Add(Me.Label4)
    Me.Panel1.Controls.Add(Me.Label3)
    Me.Panel1.Controls.Add(Me.txtAref)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.txtAId)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(892, 111)
    Me.Panel1.TabIndex = 0
    '
    'CmdSet
    '
    Me.CmdSet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.CmdSet.Location = New System.Drawing.Point(19, 43)
    Me.CmdSet.Name = "CmdSet"
    Me.CmdSet.Size = New System.Drawing.Size(26, 24)
    Me.CmdSet.TabIndex = 19
    Me.CmdSet.Text = "..."
    Me.CmdSet.UseVisualStyleBackColor = True
    '
    'txtDef
    '
    Me.txtDef.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtDef.BackColor = System.Drawing.SystemColors.Info
    Me.txtDef.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.txtDef.Location = New System.Drawing.Point(57, 42)
    Me.txtDef.Name = "txtDef"
    Me.txtDef.Size = New System.Drawing.Size(45, 44)
    Me.txtDef.TabIndex = 18
    Me.txtDef.Text = "90"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label9.Location = New System.Drawing.Point(12, 19)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(183, 27)
    Me.Label9.TabIndex = 17
    Me.Label9.Text = "مقدار پیش فرض"
    '
    'Label8
    '
    Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label8.Location = New System.Drawing.Point(807, 51)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(158, 27)
    Me.Label8.TabIndex = 16
    Me.Label8.Text = "کالای شرکت :"
    '
    'chkProvider
    '
    Me.chkProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkProvider.Location = New System.Drawing.Point(490, 48)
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
    Me.chkProvider.Size = New System.Drawing.Size(311, 36)
    Me.chkProvider.TabIndex = 15
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label7.Location = New System.Drawing.Point(672, 50)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(144, 27)
    Me.Label7.TabIndex = 14
    Me.Label7.Text = "تامین کننده :"
    '
    'mskindate
    '
    Me.mskindate.BackColor = System.Drawing.SystemColors.Info
    Me.mskindate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.mskindate.Location = New System.Drawing.Point(291, 13)
    Me.mskindate.Mask = "####/##/##"
    Me.mskindate.Name = "mskindate"
    Me.mskindate.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.mskindate.Size = New System.Drawing.Size(100, 34)
    Me.mskindate.TabIndex = 1
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label6.Location = New System.Drawing.Point(398, 16)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(77, 27)
    Me.Label6.TabIndex = 6
    Me.Label6.Text = "تاریخ :"
    '
    'HeaderNav
    '
    Me.HeaderNav.AddNewItem = Nothing
    Me.HeaderNav.BindingSource = Me.HeaderSource
    Me.HeaderNav.CountItem = Me.BindingNavigatorCountItem
    Me.HeaderNav.CountItemFormat = "از {0}"
    Me.HeaderNav.DeleteItem = Nothing
    Me.HeaderNav.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.HeaderNav.ImageScalingSize = New System.Drawing.Size(32, 32)
    Me.HeaderNav.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.ToolStripSeparator6, Me.TlbExcel, Me.ToolStripSeparator7, Me.ToolStripSave, Me.ToolStripSeparator1, Me.ToolStripNew, Me.ToolStripSeparator2, Me.ToolStripDelete, Me.ToolStripSeparator3, Me.ToolStripSimNew, Me.ToolStripSeparator4, Me.TlbLoad, Me.ToolStripSeparator5, Me.TlbFilter, Me.TlbRemFilter})
    Me.HeaderNav.Location = New System.Drawing.Point(0, 72)
    Me.HeaderNav.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
    Me.HeaderNav.MoveLastItem = Me.BindingNavigatorMoveLastItem
    Me.HeaderNav.MoveNextItem = Me.BindingNavigatorMoveNextItem
    Me.HeaderNav.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
    Me.HeaderNav.Name = "HeaderNav"
    Me.HeaderNav.PositionItem = Me.BindingNavigatorPositionItem
    Me.HeaderNav.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.HeaderNav.Size = New System.Drawing.Size(892, 39)
    Me.HeaderNav.Stretch = True
    Me.HeaderNav.TabIndex = 13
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
    Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(65, 36)
    Me.BindingNavigatorCountItem.Text = "از {0}"
    Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
    '
    'BindingNavigatorMoveFirstItem
    '
    Me.BindingNavigatorMoveFirstItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
    Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
    Me.BindingNavigatorMoveFirstItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
    Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(36, 36)
    Me.BindingNavigatorMoveFirstItem.Text = "Move first"
    Me.BindingNavigatorMoveFirstItem.ToolTipText = " "
    '
    'BindingNavigatorMovePreviousItem
    '
    Me.BindingNavigatorMovePreviousItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
    Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
    Me.BindingNavigatorMovePreviousItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
    Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(36, 36)
    Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
    Me.BindingNavigatorMovePreviousItem.ToolTipText = " "
    '
    'BindingNavigatorSeparator
    '
    Me.BindingNavigatorSeparator.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
    Me.BindingNavigatorSeparator.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 39)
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
    Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 39)
    '
    'BindingNavigatorMoveNextItem
    '
    Me.BindingNavigatorMoveNextItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
    Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
    Me.BindingNavigatorMoveNextItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
    Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(36, 36)
    Me.BindingNavigatorMoveNextItem.Text = "Move next"
    Me.BindingNavigatorMoveNextItem.ToolTipText = " "
    '
    'BindingNavigatorMoveLastItem
    '
    Me.BindingNavigatorMoveLastItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
    Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
    Me.BindingNavigatorMoveLastItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
    Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(36, 36)
    Me.BindingNavigatorMoveLastItem.Text = "Move last"
    Me.BindingNavigatorMoveLastItem.ToolTipText = " "
    '
    'BindingNavigatorSeparator2
    '
    Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
    Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 39)
    '
    'ToolStripSave
    '
    Me.ToolStripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
    Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripSave.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
    Me.ToolStripSave.Name = "ToolStripSave"
    Me.ToolStripSave.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripSave.Text = "ToolStripButton1"
    Me.ToolStripSave.ToolTipText = "ذخیره"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
    '
    'ToolStripNew
    '
    Me.ToolStripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripNew.Image = CType(resources.GetObject("ToolStripNew.Image"), System.Drawing.Image)
    Me.ToolStripNew.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripNew.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
    Me.ToolStripNew.Name = "ToolStripNew"
    Me.ToolStripNew.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripNew.Text = "ToolStripButton1"
    Me.ToolStripNew.ToolTipText = "جدید"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
    '
    'ToolStripDelete
    '
    Me.ToolStripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripDelete.Image = CType(resources.GetObject("ToolStripDelete.Image"), System.Drawing.Image)
    Me.ToolStripDelete.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripDelete.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
    Me.ToolStripDelete.Name = "ToolStripDelete"
    Me.ToolStripDelete.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripDelete.Text = "ToolStripButton2"
    Me.ToolStripDelete.ToolTipText = "حذف"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
    '
    'ToolStripSimNew
    '
    Me.ToolStripSimNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripSimNew.Image = CType(resources.GetObject("ToolStripSimNew.Image"), System.Drawing.Image)
    Me.ToolStripSimNew.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripSimNew.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
    Me.ToolStripSimNew.Name = "ToolStripSimNew"
    Me.ToolStripSimNew.Size = New System.Drawing.Size(36, 36)
    Me.ToolStripSimNew.Text = "ثبت مشابه"
    '
    'ToolStripSeparator4
    '
    Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
    Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 39)
    '
    'TlbLoad
    '
    Me.TlbLoad.AutoSize = False
    Me.TlbLoad.Image = CType(resources.GetObject("TlbLoad.Image"), System.Drawing.Image)
    Me.TlbLoad.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
    Me.TlbLoad.Name = "TlbLoad"
    Me.TlbLoad.Size = New System.Drawing.Size(23, 26)
    Me.TlbLoad.ToolTipText = "بازيابي"
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
    '
    'TlbFilter
    '
    Me.TlbFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TlbFilter.Image = CType(resources.GetObject("TlbFilter.Image"), System.Drawing.Image)
    Me.TlbFilter.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TlbFilter.Name = "TlbFilter"
    Me.TlbFilter.Size = New System.Drawing.Size(36, 36)
    Me.TlbFilter.Text = "فیلتر کردن محدوده اسناد"
    Me.TlbFilter.ToolTipText = "برای تمرکز روی اسناد ثبت شده می توانید فیلتر های مختلف را همانند پارامتر های گز" & _
    "ارش استفاده کرد"
    '
    'TlbRemFilter
    '
    Me.TlbRemFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TlbRemFilter.Image = CType(resources.GetObject("TlbRemFilter.Image"), System.Drawing.Image)
    Me.TlbRemFilter.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TlbRemFilter.Name = "TlbRemFilter"
    Me.TlbRemFilter.Size = New System.Drawing.Size(36, 36)
    Me.TlbRemFilter.Text = "برداشتن فیلتر  محدوده اسناد"
    '
    'TlbExcel
    '
    Me.TlbExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TlbExcel.Image = CType(resources.GetObject("TlbExcel.Image"), System.Drawing.Image)
    Me.TlbExcel.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TlbExcel.Name = "TlbExcel"
    Me.TlbExcel.Size = New System.Drawing.Size(36, 36)
    Me.TlbExcel.Text = "اکسل"
    '
    'mskTodate
    '
    Me.mskTodate.BackColor = System.Drawing.SystemColors.Info
    Me.mskTodate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.mskTodate.Location = New System.Drawing.Point(134, 46)
    Me.mskTodate.Mask = "####/##/##"
    Me.mskTodate.Name = "mskTodate"
    Me.mskTodate.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.mskTodate.Size = New System.Drawing.Size(101, 34)
    Me.mskTodate.TabIndex = 4
    '
    'mskFromdate
    '
    Me.mskFromdate.BackColor = System.Drawing.SystemColors.Info
    Me.mskFromdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.mskFromdate.Location = New System.Drawing.Point(291, 47)
    Me.mskFromdate.Mask = "####/##/##"
    Me.mskFromdate.Name = "mskFromdate"
    Me.mskFromdate.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.mskFromdate.Size = New System.Drawing.Size(100, 34)
    Me.mskFromdate.TabIndex = 3
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Maroon
    Me.Label5.Location = New System.Drawing.Point(447, 48)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(70, 27)
    Me.Label5.TabIndex = 8
    Me.Label5.Text = "اعتبار"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Maroon
    Me.Label4.Location = New System.Drawing.Point(398, 48)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(100, 27)
    Me.Label4.TabIndex = 9
    Me.Label4.Text = "از تاریخ :"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Maroon
    Me.Label3.Location = New System.Drawing.Point(240, 47)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(93, 27)
    Me.Label3.TabIndex = 10
    Me.Label3.Text = "تا تاریخ:"
    '
    'txtAref
    '
    Me.txtAref.BackColor = System.Drawing.SystemColors.Info
    Me.txtAref.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.txtAref.Location = New System.Drawing.Point(134, 13)
    Me.txtAref.Name = "txtAref"
    Me.txtAref.Size = New System.Drawing.Size(101, 34)
    Me.txtAref.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.DarkCyan
    Me.Label2.Location = New System.Drawing.Point(242, 15)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(77, 27)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "عطف:"
    '
    'txtAId
    '
    Me.txtAId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtAId.BackColor = System.Drawing.SystemColors.Info
    Me.txtAId.Enabled = False
    Me.txtAId.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.txtAId.Location = New System.Drawing.Point(669, 12)
    Me.txtAId.Name = "txtAId"
    Me.txtAId.Size = New System.Drawing.Size(132, 44)
    Me.txtAId.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label1.Location = New System.Drawing.Point(807, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(95, 27)
    Me.Label1.TabIndex = 5
    Me.Label1.Text = "شماره :"
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer1.Location = New System.Drawing.Point(0, 111)
    Me.SplitContainer1.Name = "SplitContainer1"
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.FlexDetail)
    Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.FlexGood)
    Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SplitContainer1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SplitContainer1.Size = New System.Drawing.Size(892, 429)
    Me.SplitContainer1.SplitterDistance = 506
    Me.SplitContainer1.TabIndex = 1
    '
    'FlexDetail
    '
    Me.FlexDetail.AllowDelete = True
    Me.FlexDetail.AutoGenerateColumns = False
    Me.FlexDetail.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
    Me.FlexDetail.BackColor = System.Drawing.Color.GhostWhite
    Me.FlexDetail.BackColorAlternate = System.Drawing.Color.Lavender
    Me.FlexDetail.Cols = 6
    Me.FlexDetail.ColumnInfo = resources.GetString("FlexDetail.ColumnInfo")
    Me.FlexDetail.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FlexDetail.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
    Me.FlexDetail.ExtendLastCol = True
    Me.FlexDetail.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.FlexDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
    Me.FlexDetail.Location = New System.Drawing.Point(0, 0)
    Me.FlexDetail.Margin = New System.Windows.Forms.Padding(12, 11, 12, 11)
    Me.FlexDetail.Name = "FlexDetail"
    Me.FlexDetail.NodeClosedPicture = Nothing
    Me.FlexDetail.NodeOpenPicture = Nothing
    Me.FlexDetail.OutlineCol = -1
    Me.FlexDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.FlexDetail.Rows = 1
    Me.FlexDetail.Size = New System.Drawing.Size(506, 429)
    Me.FlexDetail.StyleInfo = resources.GetString("FlexDetail.StyleInfo")
    Me.FlexDetail.TabIndex = 0
    Me.FlexDetail.Tree.Indent = 18
    Me.FlexDetail.TreeColor = System.Drawing.Color.DarkGray
    '
    'FlexGood
    '
    Me.FlexGood.AutoGenerateColumns = False
    Me.FlexGood.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
    Me.FlexGood.BackColorAlternate = System.Drawing.SystemColors.Info
    Me.FlexGood.Cols = 3
    Me.FlexGood.ColumnInfo = "3,0,0,0,0,90,Columns:0{Width:57;Name:""GoodCode"";Caption:""کدکالا"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:223;Name:""GoodName"";Caption:""نام کالا"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:92;Name:""CountUnit"";Caption:""واحد سنجش"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
    Me.FlexGood.DataSource = Me.GoodSource
    Me.FlexGood.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FlexGood.ExtendLastCol = True
    Me.FlexGood.FixedCols = 0
    Me.FlexGood.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.FlexGood.GridColorFixed = System.Drawing.SystemColors.ControlDark
    Me.FlexGood.Location = New System.Drawing.Point(0, 0)
    Me.FlexGood.Margin = New System.Windows.Forms.Padding(12, 11, 12, 11)
    Me.FlexGood.Name = "FlexGood"
    Me.FlexGood.NodeClosedPicture = Nothing
    Me.FlexGood.NodeOpenPicture = Nothing
    Me.FlexGood.OutlineCol = -1
    Me.FlexGood.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.FlexGood.Rows = 1
    Me.FlexGood.Size = New System.Drawing.Size(382, 429)
    Me.FlexGood.StyleInfo = resources.GetString("FlexGood.StyleInfo")
    Me.FlexGood.TabIndex = 0
    Me.FlexGood.Tree.Indent = 18
    Me.FlexGood.TreeColor = System.Drawing.Color.DarkGray
    '
    'GoodSource
    '
    Me.GoodSource.AllowNew = False
    '
    'DetailSource
    '
    Me.DetailSource.AllowNew = False
    '
    'ToolStripSeparator6
    '
    Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
    Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
    '
    'ToolStripSeparator7
    '
    Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
    Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 39)
    '
    'frmBCircularWithCredit
    '
    Me.Appearance.Options.UseFont = True
    Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 27.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(892, 540)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.Panel1)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Name = "frmBCircularWithCredit"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Text = "بخشنامه خرید "
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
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
    CType(Me.FlexGood, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GoodSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DetailSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.opnFilter, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtAref As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtAId As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents mskTodate As System.Windows.Forms.MaskedTextBox
  Friend WithEvents mskFromdate As System.Windows.Forms.MaskedTextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents HeaderSource As System.Windows.Forms.BindingSource
  Friend WithEvents DetailSource As System.Windows.Forms.BindingSource
  Friend WithEvents GoodSource As System.Windows.Forms.BindingSource
  Friend WithEvents HeaderNav As System.Windows.Forms.BindingNavigator
  Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
  Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
  Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents FlexDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
  Friend WithEvents FlexGood As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents mskindate As System.Windows.Forms.MaskedTextBox
  Friend WithEvents ToolStripNew As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripDelete As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSimNew As System.Windows.Forms.ToolStripButton
  Public WithEvents opnFilter As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
  Public WithEvents TlbLoad As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents TlbFilter As System.Windows.Forms.ToolStripButton
  Friend WithEvents TlbRemFilter As System.Windows.Forms.ToolStripButton
  Private WithEvents chkProvider As DevExpress.XtraEditors.CheckedComboBoxEdit
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents CmdSet As System.Windows.Forms.Button
  Friend WithEvents txtDef As System.Windows.Forms.TextBox
  Friend WithEvents TlbExcel As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
End Class
