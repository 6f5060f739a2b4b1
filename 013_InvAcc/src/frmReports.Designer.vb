<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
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
	Public WithEvents _tlbMain_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button2 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button4 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button7 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button8 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button9 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tlbMain_Button10 As System.Windows.Forms.ToolStripButton
	Public WithEvents tlbMain As System.Windows.Forms.ToolStrip
	Public WithEvents RT_pop_reportTree As System.Windows.Forms.ContextMenuStrip
	Public WithEvents RT_reportDesign As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RT_reportDelete As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RT_reportexecute As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RT_Lin1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents RT_reportexit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_pop_deptree As System.Windows.Forms.ContextMenuStrip
	Public WithEvents RTG_pop_temp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_Line1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents RTG_pop_new As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_pop_Modify As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_GroupDelete As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_L2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents pushGroupInGroup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents fgfg As System.Windows.Forms.ToolStripSeparator
	Public WithEvents RTG_newReportInGroup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_AddReport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents RTG_L3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents sortGroup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents dd As System.Windows.Forms.ToolStripSeparator
	Public WithEvents RTG_groupEsc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents reportTree As System.Windows.Forms.TreeView
	Friend WithEvents nodeImages As System.Windows.Forms.ImageList
	Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
	Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
	Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
	Friend WithEvents RepTreetab As C1.Win.C1Command.C1DockingTabPage
	Friend WithEvents RepCur As C1.Win.C1Command.C1DockingTabPage
	Friend WithEvents RepRecent As C1.Win.C1Command.C1DockingTabPage
	Friend WithEvents TLSearchrwep As ToolStripComboBox
	Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Public WithEvents StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.tlbMain = New System.Windows.Forms.ToolStrip()
		Me._tlbMain_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button2 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button4 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button5 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button6 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button7 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button8 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button9 = New System.Windows.Forms.ToolStripButton()
		Me._tlbMain_Button10 = New System.Windows.Forms.ToolStripButton()
		Me.RT_pop_reportTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.RT_reportDesign = New System.Windows.Forms.ToolStripMenuItem()
		Me.RT_reportDelete = New System.Windows.Forms.ToolStripMenuItem()
		Me.RT_reportexecute = New System.Windows.Forms.ToolStripMenuItem()
		Me.RT_Lin1 = New System.Windows.Forms.ToolStripSeparator()
		Me.RT_reportexit = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_pop_deptree = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.RTG_pop_temp = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_Line1 = New System.Windows.Forms.ToolStripSeparator()
		Me.RTG_pop_new = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_pop_Modify = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_GroupDelete = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_L2 = New System.Windows.Forms.ToolStripSeparator()
		Me.pushGroupInGroup = New System.Windows.Forms.ToolStripMenuItem()
		Me.fgfg = New System.Windows.Forms.ToolStripSeparator()
		Me.RTG_newReportInGroup = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_AddReport = New System.Windows.Forms.ToolStripMenuItem()
		Me.RTG_L3 = New System.Windows.Forms.ToolStripSeparator()
		Me.sortGroup = New System.Windows.Forms.ToolStripMenuItem()
		Me.dd = New System.Windows.Forms.ToolStripSeparator()
		Me.RTG_groupEsc = New System.Windows.Forms.ToolStripMenuItem()
		Me.reportTree = New System.Windows.Forms.TreeView()
		Me.nodeImages = New System.Windows.Forms.ImageList(Me.components)
		Me.MenuStrip = New System.Windows.Forms.MenuStrip()
		Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
		Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.TLSearchrwep = New System.Windows.Forms.ToolStripComboBox()
		Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock()
		Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
		Me.RepTreetab = New C1.Win.C1Command.C1DockingTabPage()
		Me.RepCur = New C1.Win.C1Command.C1DockingTabPage()
		Me.RepRecent = New C1.Win.C1Command.C1DockingTabPage()
		Me.StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
		Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
		Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
		Me.tlbMain.SuspendLayout()
		Me.RT_pop_reportTree.SuspendLayout()
		Me.RTG_pop_deptree.SuspendLayout()
		Me.MenuStrip.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.C1CommandDock1.SuspendLayout()
		CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.C1DockingTab1.SuspendLayout()
		Me.RepTreetab.SuspendLayout()
		CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ToolTip1
		'
		Me.ToolTip1.IsBalloon = True
		Me.ToolTip1.ShowAlways = True
		Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
		Me.ToolTip1.ToolTipTitle = "توجه"
		'
		'tlbMain
		'
		Me.tlbMain.Enabled = False
		Me.tlbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._tlbMain_Button1, Me._tlbMain_Button2, Me._tlbMain_Button3, Me._tlbMain_Button4, Me._tlbMain_Button5, Me._tlbMain_Button6, Me._tlbMain_Button7, Me._tlbMain_Button8, Me._tlbMain_Button9, Me._tlbMain_Button10})
		Me.tlbMain.Location = New System.Drawing.Point(0, 0)
		Me.tlbMain.Name = "tlbMain"
		Me.tlbMain.Size = New System.Drawing.Size(592, 25)
		Me.tlbMain.TabIndex = 0
		Me.tlbMain.Visible = False
		'
		'_tlbMain_Button1
		'
		Me._tlbMain_Button1.AutoSize = False
		Me._tlbMain_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button1.Name = "_tlbMain_Button1"
		Me._tlbMain_Button1.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button1.ToolTipText = "خروج"
		'
		'_tlbMain_Button2
		'
		Me._tlbMain_Button2.AutoSize = False
		Me._tlbMain_Button2.CheckOnClick = True
		Me._tlbMain_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button2.Name = "_tlbMain_Button2"
		Me._tlbMain_Button2.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button2.ToolTipText = "اضافه كردن گزارش "
		'
		'_tlbMain_Button3
		'
		Me._tlbMain_Button3.AutoSize = False
		Me._tlbMain_Button3.CheckOnClick = True
		Me._tlbMain_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button3.Name = "_tlbMain_Button3"
		Me._tlbMain_Button3.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button3.ToolTipText = "تغييرات"
		'
		'_tlbMain_Button4
		'
		Me._tlbMain_Button4.AutoSize = False
		Me._tlbMain_Button4.Enabled = False
		Me._tlbMain_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button4.Name = "_tlbMain_Button4"
		Me._tlbMain_Button4.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button4.ToolTipText = " چاپ : CTRL+ P"
		Me._tlbMain_Button4.Visible = False
		'
		'_tlbMain_Button5
		'
		Me._tlbMain_Button5.AutoSize = False
		Me._tlbMain_Button5.Enabled = False
		Me._tlbMain_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button5.Name = "_tlbMain_Button5"
		Me._tlbMain_Button5.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button5.ToolTipText = "حذف"
		Me._tlbMain_Button5.Visible = False
		'
		'_tlbMain_Button6
		'
		Me._tlbMain_Button6.AutoSize = False
		Me._tlbMain_Button6.Enabled = False
		Me._tlbMain_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button6.Name = "_tlbMain_Button6"
		Me._tlbMain_Button6.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button6.ToolTipText = "اصلاح"
		Me._tlbMain_Button6.Visible = False
		'
		'_tlbMain_Button7
		'
		Me._tlbMain_Button7.AutoSize = False
		Me._tlbMain_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button7.Name = "_tlbMain_Button7"
		Me._tlbMain_Button7.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button7.ToolTipText = "بازيابي"
		Me._tlbMain_Button7.Visible = False
		'
		'_tlbMain_Button8
		'
		Me._tlbMain_Button8.AutoSize = False
		Me._tlbMain_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button8.Name = "_tlbMain_Button8"
		Me._tlbMain_Button8.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button8.Text = "بازيابي از"
		Me._tlbMain_Button8.Visible = False
		'
		'_tlbMain_Button9
		'
		Me._tlbMain_Button9.AutoSize = False
		Me._tlbMain_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button9.Name = "_tlbMain_Button9"
		Me._tlbMain_Button9.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button9.ToolTipText = "اطلاعات حمل"
		Me._tlbMain_Button9.Visible = False
		'
		'_tlbMain_Button10
		'
		Me._tlbMain_Button10.AutoSize = False
		Me._tlbMain_Button10.Enabled = False
		Me._tlbMain_Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tlbMain_Button10.Name = "_tlbMain_Button10"
		Me._tlbMain_Button10.Size = New System.Drawing.Size(44, 22)
		Me._tlbMain_Button10.ToolTipText = "ثبت مشابه"
		Me._tlbMain_Button10.Visible = False
		'
		'RT_pop_reportTree
		'
		Me.RT_pop_reportTree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RT_pop_reportTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RT_reportDesign, Me.RT_reportDelete, Me.RT_reportexecute, Me.RT_Lin1, Me.RT_reportexit})
		Me.RT_pop_reportTree.Name = "RT_pop_reportTree"
		Me.RT_pop_reportTree.Size = New System.Drawing.Size(141, 98)
		Me.RT_pop_reportTree.Text = "گزارشات درختواره"
		'
		'RT_reportDesign
		'
		Me.RT_reportDesign.Name = "RT_reportDesign"
		Me.RT_reportDesign.Size = New System.Drawing.Size(140, 22)
		Me.RT_reportDesign.Text = "طراحي گزارش"
		'
		'RT_reportDelete
		'
		Me.RT_reportDelete.Name = "RT_reportDelete"
		Me.RT_reportDelete.Size = New System.Drawing.Size(140, 22)
		Me.RT_reportDelete.Text = "حذف گزارش "
		'
		'RT_reportexecute
		'
		Me.RT_reportexecute.Name = "RT_reportexecute"
		Me.RT_reportexecute.Size = New System.Drawing.Size(140, 22)
		Me.RT_reportexecute.Text = "اجرا"
		'
		'RT_Lin1
		'
		Me.RT_Lin1.Name = "RT_Lin1"
		Me.RT_Lin1.Size = New System.Drawing.Size(137, 6)
		'
		'RT_reportexit
		'
		Me.RT_reportexit.Name = "RT_reportexit"
		Me.RT_reportexit.Size = New System.Drawing.Size(140, 22)
		Me.RT_reportexit.Text = "خروج"
		'
		'RTG_pop_deptree
		'
		Me.RTG_pop_deptree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RTG_pop_deptree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RTG_pop_temp, Me.RTG_Line1, Me.RTG_pop_new, Me.RTG_pop_Modify, Me.RTG_GroupDelete, Me.RTG_L2, Me.pushGroupInGroup, Me.fgfg, Me.RTG_newReportInGroup, Me.RTG_AddReport, Me.RTG_L3, Me.sortGroup, Me.dd, Me.RTG_groupEsc})
		Me.RTG_pop_deptree.Name = "RTG_pop_deptree"
		Me.RTG_pop_deptree.Size = New System.Drawing.Size(246, 232)
		Me.RTG_pop_deptree.Text = "گروه گزارشات"
		'
		'RTG_pop_temp
		'
		Me.RTG_pop_temp.Name = "RTG_pop_temp"
		Me.RTG_pop_temp.Size = New System.Drawing.Size(245, 22)
		Me.RTG_pop_temp.Text = "نام"
		'
		'RTG_Line1
		'
		Me.RTG_Line1.Name = "RTG_Line1"
		Me.RTG_Line1.Size = New System.Drawing.Size(242, 6)
		'
		'RTG_pop_new
		'
		Me.RTG_pop_new.Name = "RTG_pop_new"
		Me.RTG_pop_new.Size = New System.Drawing.Size(245, 22)
		Me.RTG_pop_new.Text = "گروه جديد"
		'
		'RTG_pop_Modify
		'
		Me.RTG_pop_Modify.Name = "RTG_pop_Modify"
		Me.RTG_pop_Modify.Size = New System.Drawing.Size(245, 22)
		Me.RTG_pop_Modify.Text = "اصلاح  نام گروه "
		'
		'RTG_GroupDelete
		'
		Me.RTG_GroupDelete.Name = "RTG_GroupDelete"
		Me.RTG_GroupDelete.Size = New System.Drawing.Size(245, 22)
		Me.RTG_GroupDelete.Text = "حذف گروه"
		'
		'RTG_L2
		'
		Me.RTG_L2.Name = "RTG_L2"
		Me.RTG_L2.Size = New System.Drawing.Size(242, 6)
		'
		'pushGroupInGroup
		'
		Me.pushGroupInGroup.Name = "pushGroupInGroup"
		Me.pushGroupInGroup.Size = New System.Drawing.Size(245, 22)
		Me.pushGroupInGroup.Text = "ادغام  يك  گروه  در گروه  ديگر "
		'
		'fgfg
		'
		Me.fgfg.Name = "fgfg"
		Me.fgfg.Size = New System.Drawing.Size(242, 6)
		'
		'RTG_newReportInGroup
		'
		Me.RTG_newReportInGroup.Name = "RTG_newReportInGroup"
		Me.RTG_newReportInGroup.Size = New System.Drawing.Size(245, 22)
		Me.RTG_newReportInGroup.Text = " طراحي گزارش جديد"
		'
		'RTG_AddReport
		'
		Me.RTG_AddReport.Name = "RTG_AddReport"
		Me.RTG_AddReport.Size = New System.Drawing.Size(245, 22)
		Me.RTG_AddReport.Text = "افزودن گزارش قبلي"
		'
		'RTG_L3
		'
		Me.RTG_L3.Name = "RTG_L3"
		Me.RTG_L3.Size = New System.Drawing.Size(242, 6)
		'
		'sortGroup
		'
		Me.sortGroup.Name = "sortGroup"
		Me.sortGroup.Size = New System.Drawing.Size(245, 22)
		Me.sortGroup.Text = "مرتب سازی گروه و گزارش در درختواره"
		'
		'dd
		'
		Me.dd.Name = "dd"
		Me.dd.Size = New System.Drawing.Size(242, 6)
		'
		'RTG_groupEsc
		'
		Me.RTG_groupEsc.Name = "RTG_groupEsc"
		Me.RTG_groupEsc.Size = New System.Drawing.Size(245, 22)
		Me.RTG_groupEsc.Text = "خروج"
		'
		'reportTree
		'
		Me.reportTree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.reportTree.Dock = System.Windows.Forms.DockStyle.Fill
		Me.reportTree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.reportTree.ImageIndex = 0
		Me.reportTree.ImageList = Me.nodeImages
		Me.reportTree.Location = New System.Drawing.Point(0, 22)
		Me.reportTree.Name = "reportTree"
		Me.reportTree.SelectedImageIndex = 0
		Me.reportTree.Size = New System.Drawing.Size(529, 349)
		Me.reportTree.StateImageList = Me.nodeImages
		Me.reportTree.TabIndex = 4
		'
		'nodeImages
		'
		Me.nodeImages.ImageStream = CType(resources.GetObject("nodeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
		For ImgNo As Integer = 1 To 6 - Me.nodeImages.Images.Count : Me.nodeImages.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
		Me.nodeImages.TransparentColor = System.Drawing.Color.Transparent
		Me.nodeImages.Images.SetKeyName(0, "")
		Me.nodeImages.Images.SetKeyName(1, "")
		Me.nodeImages.Images.SetKeyName(2, "edit-2.ico")
		Me.nodeImages.Images.SetKeyName(3, "file new 2.ico")
		Me.nodeImages.Images.SetKeyName(4, "file add.ico")
		Me.nodeImages.Images.SetKeyName(5, "file new.ico")
		'
		'MenuStrip
		'
		Me.MenuStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMenu, Me.WindowsMenu, Me.ToolStripMenuItem1, Me.TLSearchrwep, Me.ToolStripTextBox1})
		Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
		Me.MenuStrip.Name = "MenuStrip"
		Me.MenuStrip.Size = New System.Drawing.Size(926, 27)
		Me.MenuStrip.TabIndex = 7
		Me.MenuStrip.Text = "MenuStrip"
		'
		'ViewMenu
		'
		Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
		Me.ViewMenu.Image = CType(resources.GetObject("ViewMenu.Image"), System.Drawing.Image)
		Me.ViewMenu.Name = "ViewMenu"
		Me.ViewMenu.Size = New System.Drawing.Size(65, 23)
		Me.ViewMenu.Text = "نمایش"
		'
		'ToolBarToolStripMenuItem
		'
		Me.ToolBarToolStripMenuItem.Checked = True
		Me.ToolBarToolStripMenuItem.CheckOnClick = True
		Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ToolBarToolStripMenuItem.Image = CType(resources.GetObject("ToolBarToolStripMenuItem.Image"), System.Drawing.Image)
		Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
		Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
		Me.ToolBarToolStripMenuItem.Text = "جعبه ابزار"
		'
		'StatusBarToolStripMenuItem
		'
		Me.StatusBarToolStripMenuItem.Checked = True
		Me.StatusBarToolStripMenuItem.CheckOnClick = True
		Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
		Me.StatusBarToolStripMenuItem.Image = CType(resources.GetObject("StatusBarToolStripMenuItem.Image"), System.Drawing.Image)
		Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
		Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
		Me.StatusBarToolStripMenuItem.Text = "جعبه وضعیت"
		'
		'WindowsMenu
		'
		Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
		Me.WindowsMenu.Image = CType(resources.GetObject("WindowsMenu.Image"), System.Drawing.Image)
		Me.WindowsMenu.Name = "WindowsMenu"
		Me.WindowsMenu.Size = New System.Drawing.Size(59, 23)
		Me.WindowsMenu.Text = "پنجره"
		'
		'CascadeToolStripMenuItem
		'
		Me.CascadeToolStripMenuItem.Image = CType(resources.GetObject("CascadeToolStripMenuItem.Image"), System.Drawing.Image)
		Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
		Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
		Me.CascadeToolStripMenuItem.Text = "آبشاری"
		'
		'TileVerticalToolStripMenuItem
		'
		Me.TileVerticalToolStripMenuItem.Image = CType(resources.GetObject("TileVerticalToolStripMenuItem.Image"), System.Drawing.Image)
		Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
		Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
		Me.TileVerticalToolStripMenuItem.Text = "کاشی افقی"
		'
		'TileHorizontalToolStripMenuItem
		'
		Me.TileHorizontalToolStripMenuItem.Image = CType(resources.GetObject("TileHorizontalToolStripMenuItem.Image"), System.Drawing.Image)
		Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
		Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
		Me.TileHorizontalToolStripMenuItem.Text = "کاشی عمودی"
		'
		'CloseAllToolStripMenuItem
		'
		Me.CloseAllToolStripMenuItem.Image = CType(resources.GetObject("CloseAllToolStripMenuItem.Image"), System.Drawing.Image)
		Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
		Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
		Me.CloseAllToolStripMenuItem.Text = "بستن همه"
		'
		'ArrangeIconsToolStripMenuItem
		'
		Me.ArrangeIconsToolStripMenuItem.Image = CType(resources.GetObject("ArrangeIconsToolStripMenuItem.Image"), System.Drawing.Image)
		Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
		Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
		Me.ArrangeIconsToolStripMenuItem.Text = "چیدن آیکون"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(58, 23)
		Me.ToolStripMenuItem1.Text = "کمک"
		Me.ToolStripMenuItem1.ToolTipText = "کمک"
		'
		'TLSearchrwep
		'
		Me.TLSearchrwep.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.TLSearchrwep.AutoSize = False
		Me.TLSearchrwep.Name = "TLSearchrwep"
		Me.TLSearchrwep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TLSearchrwep.Size = New System.Drawing.Size(300, 23)
		Me.TLSearchrwep.ToolTipText = "در صورت زدن دکمه F2 شرح گزارش در کل سیستم ها جستجو می گردد.حتما پس از وارد کردن شرح کلید ENTER زده شود"
		'
		'ToolStripTextBox1
		'
		Me.ToolStripTextBox1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolStripTextBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.ToolStripTextBox1.Enabled = False
		Me.ToolStripTextBox1.ForeColor = System.Drawing.SystemColors.Window
		Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
		Me.ToolStripTextBox1.Size = New System.Drawing.Size(50, 23)
		Me.ToolStripTextBox1.Text = "جستجو"
		Me.ToolStripTextBox1.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolStripTextBox1.ToolTipText = "در صورت زدن دکمه F2 شرح گزارش در کل سیستم ها جستجو می گردد.حتما پس از وارد کردن شرح کلید ENTER زده شود"
		'
		'PictureBox1
		'
		Me.PictureBox1.Location = New System.Drawing.Point(374, 529)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(32, 19)
		Me.PictureBox1.TabIndex = 10
		Me.PictureBox1.TabStop = False
		Me.PictureBox1.Visible = False
		'
		'C1CommandDock1
		'
		Me.C1CommandDock1.Controls.Add(Me.C1DockingTab1)
		Me.C1CommandDock1.Dock = System.Windows.Forms.DockStyle.Left
		Me.C1CommandDock1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.C1CommandDock1.Id = 1
		Me.C1CommandDock1.Location = New System.Drawing.Point(0, 27)
		Me.C1CommandDock1.Name = "C1CommandDock1"
		Me.C1CommandDock1.Size = New System.Drawing.Size(534, 401)
		'
		'C1DockingTab1
		'
		Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.C1DockingTab1.AutoHiding = True
		Me.C1DockingTab1.CanAutoHide = True
		Me.C1DockingTab1.Controls.Add(Me.RepTreetab)
		Me.C1DockingTab1.Controls.Add(Me.RepCur)
		Me.C1DockingTab1.Controls.Add(Me.RepRecent)
		Me.C1DockingTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.C1DockingTab1.Location = New System.Drawing.Point(0, 0)
		Me.C1DockingTab1.Name = "C1DockingTab1"
		Me.C1DockingTab1.ShowCaption = True
		Me.C1DockingTab1.Size = New System.Drawing.Size(534, 401)
		Me.C1DockingTab1.TabIndex = 13
		Me.C1DockingTab1.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fit
		Me.C1DockingTab1.TabsSpacing = 5
		Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
		Me.C1DockingTab1.UIStrings.Content = New String() {"DockingTabCloseTooltip:بستن", "DockingTabScrollPrevTooltip:چپ", "DockingTabScrollNextTooltip:راست", "DockingTabPinTooltip:مخفی"}
		Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
		Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
		'
		'RepTreetab
		'
		Me.RepTreetab.CaptionText = "درخت گزارشات"
		Me.RepTreetab.CaptionVisible = True
		Me.RepTreetab.Controls.Add(Me.reportTree)
		Me.RepTreetab.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.RepTreetab.Image = CType(resources.GetObject("RepTreetab.Image"), System.Drawing.Image)
		Me.RepTreetab.Location = New System.Drawing.Point(1, 1)
		Me.RepTreetab.Name = "RepTreetab"
		Me.RepTreetab.Size = New System.Drawing.Size(529, 371)
		Me.RepTreetab.TabIndex = 0
		Me.RepTreetab.Text = "درخت گزارشات"
		Me.RepTreetab.ToolTipText = "در صورت زدن دکمه F2 شرح گزارش در کل سیستم ها جستجو می گردد.حتما پس از وارد کردن شرح کلید ENTER زده شود"
		'
		'RepCur
		'
		Me.RepCur.CaptionText = "گزارشات درحال اجرا"
		Me.RepCur.CaptionVisible = True
		Me.RepCur.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.RepCur.Image = CType(resources.GetObject("RepCur.Image"), System.Drawing.Image)
		Me.RepCur.Location = New System.Drawing.Point(1, 1)
		Me.RepCur.Name = "RepCur"
		Me.RepCur.Size = New System.Drawing.Size(529, 371)
		Me.RepCur.TabIndex = 1
		Me.RepCur.Text = "گزارشات کنونی"
		'
		'RepRecent
		'
		Me.RepRecent.CaptionText = "سوابق گزارشات اجرا شده"
		Me.RepRecent.CaptionVisible = True
		Me.RepRecent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RepRecent.Image = CType(resources.GetObject("RepRecent.Image"), System.Drawing.Image)
		Me.RepRecent.Location = New System.Drawing.Point(1, 1)
		Me.RepRecent.Name = "RepRecent"
		Me.RepRecent.Size = New System.Drawing.Size(529, 371)
		Me.RepRecent.TabIndex = 2
		Me.RepRecent.Text = "گزارشات قبلی"
		'
		'StatusBar1
		'
		Me.StatusBar1.LeftPaneItems.Add(Me.RibbonLabel2)
		Me.StatusBar1.Location = New System.Drawing.Point(534, 406)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.RightPaneItems.Add(Me.RibbonLabel1)
		Me.StatusBar1.RightPaneWidth = 30
		Me.StatusBar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StatusBar1.Size = New System.Drawing.Size(392, 22)
		'
		'RibbonLabel2
		'
		Me.RibbonLabel2.Name = "RibbonLabel2"
		Me.RibbonLabel2.Text = "برای جستجو گزارش در کل سیستم ها  F2"
		'
		'RibbonLabel1
		'
		Me.RibbonLabel1.Name = "RibbonLabel1"
		Me.RibbonLabel1.SmallImage = CType(resources.GetObject("RibbonLabel1.SmallImage"), System.Drawing.Image)
		Me.RibbonLabel1.Text = "برای جستجو گزارش در کل سیستم ها  F2"
		'
		'frmReports
		'
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(926, 428)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.C1CommandDock1)
		Me.Controls.Add(Me.MenuStrip)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.tlbMain)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.IsMdiContainer = True
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 4)
		Me.MaximizeBox = False
		Me.Name = "frmReports"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "گزارشها"
		Me.tlbMain.ResumeLayout(False)
		Me.tlbMain.PerformLayout()
		Me.RT_pop_reportTree.ResumeLayout(False)
		Me.RTG_pop_deptree.ResumeLayout(False)
		Me.MenuStrip.ResumeLayout(False)
		Me.MenuStrip.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.C1CommandDock1.ResumeLayout(False)
		CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.C1DockingTab1.ResumeLayout(False)
		Me.RepTreetab.ResumeLayout(False)
		CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
