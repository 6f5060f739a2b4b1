<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleMan
    Inherits C1.Win.C1Ribbon.C1RibbonForm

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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents tlbMainJM As System.Windows.Forms.ToolStrip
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleMan))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tlbMainJM = New System.Windows.Forms.ToolStrip()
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
        Me.nodeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.C1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.BOptions = New C1.Win.C1Ribbon.RibbonButton()
        Me.BExit = New C1.Win.C1Ribbon.RibbonButton()
        Me.MainBase = New C1.Win.C1Ribbon.RibbonMenu()
        Me.LBases = New C1.Win.C1Ribbon.RibbonButton()
        Me.LMBases = New C1.Win.C1Ribbon.RibbonButton()
        Me.MainFactor = New C1.Win.C1Ribbon.RibbonMenu()
        Me.LFactor = New C1.Win.C1Ribbon.RibbonButton()
        Me.LArzyabi = New C1.Win.C1Ribbon.RibbonButton()
        Me.BaseInf = New C1.Win.C1Ribbon.RibbonMenu()
        Me.LGood = New C1.Win.C1Ribbon.RibbonButton()
        Me.LDetailBuy = New C1.Win.C1Ribbon.RibbonButton()
        Me.LCompDetail = New C1.Win.C1Ribbon.RibbonButton()
        Me.LTimeGood = New C1.Win.C1Ribbon.RibbonButton()
        Me.LGoodGroup = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator7 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.LArzFee = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator8 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.LFeerole = New C1.Win.C1Ribbon.RibbonButton()
        Me.LRoleBForje = New C1.Win.C1Ribbon.RibbonButton()
        Me.LRoleBAward = New C1.Win.C1Ribbon.RibbonButton()
        Me.LRoleBAwardR = New C1.Win.C1Ribbon.RibbonButton()
        Me.MainTashil = New C1.Win.C1Ribbon.RibbonMenu()
        Me.LFinanceYear = New C1.Win.C1Ribbon.RibbonButton()
        Me.LDateConvert = New C1.Win.C1Ribbon.RibbonButton()
        Me.LPassChange = New C1.Win.C1Ribbon.RibbonButton()
        Me.LCalculator = New C1.Win.C1Ribbon.RibbonButton()
        Me.LGame = New C1.Win.C1Ribbon.RibbonButton()
        Me.LDesktoppic = New C1.Win.C1Ribbon.RibbonButton()
        Me.LAboutPrg = New C1.Win.C1Ribbon.RibbonButton()
        Me.LODBC = New C1.Win.C1Ribbon.RibbonButton()
        Me.MainRepTree = New C1.Win.C1Ribbon.RibbonButton()
        Me.MainExit = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonConfigToolBar1 = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.RibbonQat1 = New C1.Win.C1Ribbon.RibbonQat()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbReq = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbReqOk = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator10 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.TlbFact = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbRetFact = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator91 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.TlbSaleManager = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup2 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbmnuRepInv = New C1.Win.C1Ribbon.RibbonMenu()
        Me.TlbInVReps = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbRepFactGood = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbRepPromotion = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbmnuRepSale = New C1.Win.C1Ribbon.RibbonMenu()
        Me.Tlb1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbmnuRepSupp = New C1.Win.C1Ribbon.RibbonMenu()
        Me.Tlb11 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup11 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbDateConverter = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbAboutPrg = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbCalculator = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbMsg = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbFinance = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator4 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.TlbReports = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator9 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.TlbExit = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonTab2 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup21 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TxtSearch = New C1.Win.C1Ribbon.RibbonTextBox()
        Me.RibbonGroup22 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.SrchTot = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchAst = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchCost = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.RibbonSeparator5 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.SrchPcode = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchSemat = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchJob = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchDep = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchAsset = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.RibbonSeparator6 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.SrchGrpRP = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchRec = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchDlv = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchGood = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.SrchDet = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.TlbSalesReps = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbRptTotalSupplier = New C1.Win.C1Ribbon.RibbonButton()
        Me.TlbRptSalesFactOverSupplier = New C1.Win.C1Ribbon.RibbonButton()
        Me.Tlb = New C1.Win.C1Ribbon.RibbonButton()
        Me.UIPanelMgr = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.tlbMainJM.SuspendLayout()
        Me.RT_pop_reportTree.SuspendLayout()
        Me.RTG_pop_deptree.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UIPanelMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "توجه"
        '
        'tlbMainJM
        '
        Me.tlbMainJM.Enabled = False
        Me.tlbMainJM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._tlbMain_Button1, Me._tlbMain_Button2, Me._tlbMain_Button3, Me._tlbMain_Button4, Me._tlbMain_Button5, Me._tlbMain_Button6, Me._tlbMain_Button7, Me._tlbMain_Button8, Me._tlbMain_Button9, Me._tlbMain_Button10})
        Me.tlbMainJM.Location = New System.Drawing.Point(0, 0)
        Me.tlbMainJM.Name = "tlbMainJM"
        Me.tlbMainJM.Size = New System.Drawing.Size(926, 25)
        Me.tlbMainJM.TabIndex = 0
        Me.tlbMainJM.Visible = False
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
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(374, 529)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 19)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'StatusBar1
        '
        Me.StatusBar1.LeftPaneItems.Add(Me.RibbonLabel2)
        Me.StatusBar1.Location = New System.Drawing.Point(0, 405)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RightPaneItems.Add(Me.RibbonLabel1)
        Me.StatusBar1.RightPaneWidth = 30
        Me.StatusBar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusBar1.Size = New System.Drawing.Size(926, 23)
        '
        'RibbonLabel2
        '
        Me.RibbonLabel2.Name = "RibbonLabel2"
        Me.RibbonLabel2.Text = "برای جستجو  F2"
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.Name = "RibbonLabel1"
        Me.RibbonLabel1.SmallImage = CType(resources.GetObject("RibbonLabel1.SmallImage"), System.Drawing.Image)
        Me.RibbonLabel1.Text = "برای جستجو گزارش در کل سیستم ها  F2"
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.C1Ribbon1.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.C1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.C1Ribbon1.Name = "C1Ribbon1"
        Me.C1Ribbon1.QatHolder = Me.RibbonQat1
        Me.C1Ribbon1.Size = New System.Drawing.Size(926, 178)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab2)
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.BottomPaneItems.Add(Me.BOptions)
        Me.RibbonApplicationMenu1.BottomPaneItems.Add(Me.BExit)
        Me.RibbonApplicationMenu1.DropDownWidth = 450
        Me.RibbonApplicationMenu1.LargeImage = CType(resources.GetObject("RibbonApplicationMenu1.LargeImage"), System.Drawing.Image)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.MainBase)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.MainFactor)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.BaseInf)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.MainTashil)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.MainRepTree)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.MainExit)
        Me.RibbonApplicationMenu1.Name = "RibbonApplicationMenu1"
        Me.RibbonApplicationMenu1.Win7Look = True
        '
        'BOptions
        '
        Me.BOptions.Name = "BOptions"
        Me.BOptions.SmallImage = CType(resources.GetObject("BOptions.SmallImage"), System.Drawing.Image)
        Me.BOptions.Text = "گزینه ها"
        '
        'BExit
        '
        Me.BExit.Name = "BExit"
        Me.BExit.SmallImage = CType(resources.GetObject("BExit.SmallImage"), System.Drawing.Image)
        Me.BExit.Text = "خروج"
        '
        'MainBase
        '
        Me.MainBase.Items.Add(Me.LBases)
        Me.MainBase.Items.Add(Me.LMBases)
        Me.MainBase.LargeImage = CType(resources.GetObject("MainBase.LargeImage"), System.Drawing.Image)
        Me.MainBase.Name = "MainBase"
        Me.MainBase.SmallImage = CType(resources.GetObject("MainBase.SmallImage"), System.Drawing.Image)
        Me.MainBase.Text = "مبناها"
        Me.MainBase.ToolTip = "مبناها"
        '
        'LBases
        '
        Me.LBases.LargeImage = CType(resources.GetObject("LBases.LargeImage"), System.Drawing.Image)
        Me.LBases.Name = "LBases"
        Me.LBases.Text = "مبناها"
        '
        'LMBases
        '
        Me.LMBases.LargeImage = CType(resources.GetObject("LMBases.LargeImage"), System.Drawing.Image)
        Me.LMBases.Name = "LMBases"
        Me.LMBases.Text = "اصلاح مبناها"
        '
        'MainFactor
        '
        Me.MainFactor.Items.Add(Me.LFactor)
        Me.MainFactor.Items.Add(Me.LArzyabi)
        Me.MainFactor.LargeImage = CType(resources.GetObject("MainFactor.LargeImage"), System.Drawing.Image)
        Me.MainFactor.Name = "MainFactor"
        Me.MainFactor.SmallImage = CType(resources.GetObject("MainFactor.SmallImage"), System.Drawing.Image)
        Me.MainFactor.Text = "صورتحساب خريد"
        Me.MainFactor.ToolTip = "صورتحساب خريد"
        '
        'LFactor
        '
        Me.LFactor.LargeImage = CType(resources.GetObject("LFactor.LargeImage"), System.Drawing.Image)
        Me.LFactor.Name = "LFactor"
        Me.LFactor.Text = "صورتحساب خريد"
        '
        'LArzyabi
        '
        Me.LArzyabi.LargeImage = CType(resources.GetObject("LArzyabi.LargeImage"), System.Drawing.Image)
        Me.LArzyabi.Name = "LArzyabi"
        Me.LArzyabi.Text = "ارزيابي"
        '
        'BaseInf
        '
        Me.BaseInf.Items.Add(Me.LGood)
        Me.BaseInf.Items.Add(Me.LDetailBuy)
        Me.BaseInf.Items.Add(Me.LCompDetail)
        Me.BaseInf.Items.Add(Me.LTimeGood)
        Me.BaseInf.Items.Add(Me.LGoodGroup)
        Me.BaseInf.Items.Add(Me.RibbonSeparator7)
        Me.BaseInf.Items.Add(Me.LArzFee)
        Me.BaseInf.Items.Add(Me.RibbonSeparator8)
        Me.BaseInf.Items.Add(Me.LFeerole)
        Me.BaseInf.Items.Add(Me.LRoleBForje)
        Me.BaseInf.Items.Add(Me.LRoleBAward)
        Me.BaseInf.Items.Add(Me.LRoleBAwardR)
        Me.BaseInf.LargeImage = CType(resources.GetObject("BaseInf.LargeImage"), System.Drawing.Image)
        Me.BaseInf.Name = "BaseInf"
        Me.BaseInf.SmallImage = CType(resources.GetObject("BaseInf.SmallImage"), System.Drawing.Image)
        Me.BaseInf.Text = "اطلاعات پايه"
        Me.BaseInf.ToolTip = "اطلاعات پايه"
        '
        'LGood
        '
        Me.LGood.LargeImage = CType(resources.GetObject("LGood.LargeImage"), System.Drawing.Image)
        Me.LGood.Name = "LGood"
        Me.LGood.Text = "مشخصات كالا"
        '
        'LDetailBuy
        '
        Me.LDetailBuy.LargeImage = CType(resources.GetObject("LDetailBuy.LargeImage"), System.Drawing.Image)
        Me.LDetailBuy.Name = "LDetailBuy"
        Me.LDetailBuy.Text = "معرفی فروشندگان"
        '
        'LCompDetail
        '
        Me.LCompDetail.LargeImage = CType(resources.GetObject("LCompDetail.LargeImage"), System.Drawing.Image)
        Me.LCompDetail.Name = "LCompDetail"
        Me.LCompDetail.Text = "اطلاعلت تکمیلی فروشندگان"
        '
        'LTimeGood
        '
        Me.LTimeGood.LargeImage = CType(resources.GetObject("LTimeGood.LargeImage"), System.Drawing.Image)
        Me.LTimeGood.Name = "LTimeGood"
        Me.LTimeGood.Text = "زمانبندي سفارش كالا"
        '
        'LGoodGroup
        '
        Me.LGoodGroup.LargeImage = CType(resources.GetObject("LGoodGroup.LargeImage"), System.Drawing.Image)
        Me.LGoodGroup.Name = "LGoodGroup"
        Me.LGoodGroup.Text = "گروه بندی کالا"
        '
        'RibbonSeparator7
        '
        Me.RibbonSeparator7.Name = "RibbonSeparator7"
        '
        'LArzFee
        '
        Me.LArzFee.LargeImage = CType(resources.GetObject("LArzFee.LargeImage"), System.Drawing.Image)
        Me.LArzFee.Name = "LArzFee"
        Me.LArzFee.Text = "معرفي نرخ ارز"
        '
        'RibbonSeparator8
        '
        Me.RibbonSeparator8.Name = "RibbonSeparator8"
        '
        'LFeerole
        '
        Me.LFeerole.Name = "LFeerole"
        Me.LFeerole.Text = "بخشنامه قیمت"
        '
        'LRoleBForje
        '
        Me.LRoleBForje.LargeImage = CType(resources.GetObject("LRoleBForje.LargeImage"), System.Drawing.Image)
        Me.LRoleBForje.Name = "LRoleBForje"
        Me.LRoleBForje.Text = "بخشنامه فرجه خرید"
        '
        'LRoleBAward
        '
        Me.LRoleBAward.LargeImage = CType(resources.GetObject("LRoleBAward.LargeImage"), System.Drawing.Image)
        Me.LRoleBAward.Name = "LRoleBAward"
        Me.LRoleBAward.Text = "بخشنامه جایزه ریالی خرید"
        '
        'LRoleBAwardR
        '
        Me.LRoleBAwardR.LargeImage = CType(resources.GetObject("LRoleBAwardR.LargeImage"), System.Drawing.Image)
        Me.LRoleBAwardR.Name = "LRoleBAwardR"
        Me.LRoleBAwardR.Text = "بخشنامه جایزه عددی خرید"
        '
        'MainTashil
        '
        Me.MainTashil.Items.Add(Me.LFinanceYear)
        Me.MainTashil.Items.Add(Me.LDateConvert)
        Me.MainTashil.Items.Add(Me.LPassChange)
        Me.MainTashil.Items.Add(Me.LCalculator)
        Me.MainTashil.Items.Add(Me.LGame)
        Me.MainTashil.Items.Add(Me.LDesktoppic)
        Me.MainTashil.Items.Add(Me.LAboutPrg)
        Me.MainTashil.Items.Add(Me.LODBC)
        Me.MainTashil.LargeImage = CType(resources.GetObject("MainTashil.LargeImage"), System.Drawing.Image)
        Me.MainTashil.Name = "MainTashil"
        Me.MainTashil.SmallImage = CType(resources.GetObject("MainTashil.SmallImage"), System.Drawing.Image)
        Me.MainTashil.Text = "تسهيلات"
        Me.MainTashil.ToolTip = "تسهيلات"
        '
        'LFinanceYear
        '
        Me.LFinanceYear.LargeImage = CType(resources.GetObject("LFinanceYear.LargeImage"), System.Drawing.Image)
        Me.LFinanceYear.Name = "LFinanceYear"
        Me.LFinanceYear.Text = "تغيير سال مالي"
        '
        'LDateConvert
        '
        Me.LDateConvert.LargeImage = CType(resources.GetObject("LDateConvert.LargeImage"), System.Drawing.Image)
        Me.LDateConvert.Name = "LDateConvert"
        Me.LDateConvert.Text = "تغيير تاريخ جاري"
        '
        'LPassChange
        '
        Me.LPassChange.LargeImage = CType(resources.GetObject("LPassChange.LargeImage"), System.Drawing.Image)
        Me.LPassChange.Name = "LPassChange"
        Me.LPassChange.Text = "تغيير رمز عبور"
        '
        'LCalculator
        '
        Me.LCalculator.LargeImage = CType(resources.GetObject("LCalculator.LargeImage"), System.Drawing.Image)
        Me.LCalculator.Name = "LCalculator"
        Me.LCalculator.Text = "ماشين حساب"
        '
        'LGame
        '
        Me.LGame.LargeImage = CType(resources.GetObject("LGame.LargeImage"), System.Drawing.Image)
        Me.LGame.Name = "LGame"
        Me.LGame.Text = "بازی"
        '
        'LDesktoppic
        '
        Me.LDesktoppic.LargeImage = CType(resources.GetObject("LDesktoppic.LargeImage"), System.Drawing.Image)
        Me.LDesktoppic.Name = "LDesktoppic"
        Me.LDesktoppic.Text = "تغییرپس زمینه"
        '
        'LAboutPrg
        '
        Me.LAboutPrg.LargeImage = CType(resources.GetObject("LAboutPrg.LargeImage"), System.Drawing.Image)
        Me.LAboutPrg.Name = "LAboutPrg"
        Me.LAboutPrg.Text = "درباره سيستم"
        '
        'LODBC
        '
        Me.LODBC.LargeImage = CType(resources.GetObject("LODBC.LargeImage"), System.Drawing.Image)
        Me.LODBC.Name = "LODBC"
        Me.LODBC.Text = "ساخت ODBC"
        '
        'MainRepTree
        '
        Me.MainRepTree.LargeImage = CType(resources.GetObject("MainRepTree.LargeImage"), System.Drawing.Image)
        Me.MainRepTree.Name = "MainRepTree"
        Me.MainRepTree.SmallImage = CType(resources.GetObject("MainRepTree.SmallImage"), System.Drawing.Image)
        Me.MainRepTree.Text = "درخت گزارشات"
        '
        'MainExit
        '
        Me.MainExit.LargeImage = CType(resources.GetObject("MainExit.LargeImage"), System.Drawing.Image)
        Me.MainExit.Name = "MainExit"
        Me.MainExit.SmallImage = CType(resources.GetObject("MainExit.SmallImage"), System.Drawing.Image)
        Me.MainExit.Text = "خروج"
        Me.MainExit.ToolTip = "خروج"
        '
        'RibbonConfigToolBar1
        '
        Me.RibbonConfigToolBar1.Name = "RibbonConfigToolBar1"
        Me.RibbonConfigToolBar1.Visible = False
        '
        'RibbonQat1
        '
        Me.RibbonQat1.BelowRibbon = True
        Me.RibbonQat1.Name = "RibbonQat1"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup1)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup2)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup11)
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Text = "اصلی"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.TlbReq)
        Me.RibbonGroup1.Items.Add(Me.TlbReqOk)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator10)
        Me.RibbonGroup1.Items.Add(Me.TlbFact)
        Me.RibbonGroup1.Items.Add(Me.TlbRetFact)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator91)
        Me.RibbonGroup1.Items.Add(Me.TlbSaleManager)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Text = "اصلی"
        '
        'TlbReq
        '
        Me.TlbReq.Name = "TlbReq"
        Me.TlbReq.SmallImage = CType(resources.GetObject("TlbReq.SmallImage"), System.Drawing.Image)
        Me.TlbReq.Text = "درخواست "
        '
        'TlbReqOk
        '
        Me.TlbReqOk.Name = "TlbReqOk"
        Me.TlbReqOk.SmallImage = CType(resources.GetObject("TlbReqOk.SmallImage"), System.Drawing.Image)
        Me.TlbReqOk.Text = "تایید درخواست"
        '
        'RibbonSeparator10
        '
        Me.RibbonSeparator10.Name = "RibbonSeparator10"
        '
        'TlbFact
        '
        Me.TlbFact.Name = "TlbFact"
        Me.TlbFact.SmallImage = CType(resources.GetObject("TlbFact.SmallImage"), System.Drawing.Image)
        Me.TlbFact.Text = "فاکتور فروش"
        '
        'TlbRetFact
        '
        Me.TlbRetFact.Name = "TlbRetFact"
        Me.TlbRetFact.SmallImage = CType(resources.GetObject("TlbRetFact.SmallImage"), System.Drawing.Image)
        Me.TlbRetFact.Text = "برگشت از فروش"
        '
        'RibbonSeparator91
        '
        Me.RibbonSeparator91.Name = "RibbonSeparator91"
        '
        'TlbSaleManager
        '
        Me.TlbSaleManager.Name = "TlbSaleManager"
        Me.TlbSaleManager.SmallImage = CType(resources.GetObject("TlbSaleManager.SmallImage"), System.Drawing.Image)
        Me.TlbSaleManager.Text = "مدیریت فروش"
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Items.Add(Me.TlbmnuRepInv)
        Me.RibbonGroup2.Items.Add(Me.TlbmnuRepSale)
        Me.RibbonGroup2.Items.Add(Me.TlbmnuRepSupp)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.Text = "گزارشات"
        '
        'TlbmnuRepInv
        '
        Me.TlbmnuRepInv.Items.Add(Me.TlbInVReps)
        Me.TlbmnuRepInv.Items.Add(Me.TlbRepFactGood)
        Me.TlbmnuRepInv.Items.Add(Me.TlbRepPromotion)
        Me.TlbmnuRepInv.Name = "TlbmnuRepInv"
        Me.TlbmnuRepInv.SmallImage = CType(resources.GetObject("TlbmnuRepInv.SmallImage"), System.Drawing.Image)
        Me.TlbmnuRepInv.Text = "انبار"
        '
        'TlbInVReps
        '
        Me.TlbInVReps.Name = "TlbInVReps"
        Me.TlbInVReps.SmallImage = CType(resources.GetObject("TlbInVReps.SmallImage"), System.Drawing.Image)
        Me.TlbInVReps.Text = "گزارش اسناد انبار"
        '
        'TlbRepFactGood
        '
        Me.TlbRepFactGood.Name = "TlbRepFactGood"
        Me.TlbRepFactGood.SmallImage = CType(resources.GetObject("TlbRepFactGood.SmallImage"), System.Drawing.Image)
        Me.TlbRepFactGood.Text = "گزارش تجمعی کالا"
        '
        'TlbRepPromotion
        '
        Me.TlbRepPromotion.Name = "TlbRepPromotion"
        Me.TlbRepPromotion.SmallImage = CType(resources.GetObject("TlbRepPromotion.SmallImage"), System.Drawing.Image)
        Me.TlbRepPromotion.Text = "گزارش جوایز و تخیفات"
        '
        'TlbmnuRepSale
        '
        Me.TlbmnuRepSale.Items.Add(Me.Tlb1)
        Me.TlbmnuRepSale.Items.Add(Me.TlbSalesReps)
        Me.TlbmnuRepSale.Name = "TlbmnuRepSale"
        Me.TlbmnuRepSale.SmallImage = CType(resources.GetObject("TlbmnuRepSale.SmallImage"), System.Drawing.Image)
        Me.TlbmnuRepSale.Text = "فروش"
        '
        'Tlb1
        '
        Me.Tlb1.Name = "Tlb1"
        Me.Tlb1.SmallImage = CType(resources.GetObject("Tlb1.SmallImage"), System.Drawing.Image)
        Me.Tlb1.Text = "Button"
        '
        'TlbmnuRepSupp
        '
        Me.TlbmnuRepSupp.Items.Add(Me.Tlb11)
        Me.TlbmnuRepSupp.Items.Add(Me.TlbRptTotalSupplier)
        Me.TlbmnuRepSupp.Items.Add(Me.TlbRptSalesFactOverSupplier)
        Me.TlbmnuRepSupp.Name = "TlbmnuRepSupp"
        Me.TlbmnuRepSupp.SmallImage = CType(resources.GetObject("TlbmnuRepSupp.SmallImage"), System.Drawing.Image)
        Me.TlbmnuRepSupp.Text = "خرید"
        '
        'Tlb11
        '
        Me.Tlb11.Name = "Tlb11"
        Me.Tlb11.SmallImage = CType(resources.GetObject("Tlb11.SmallImage"), System.Drawing.Image)
        Me.Tlb11.Text = "Button"
        '
        'RibbonGroup11
        '
        Me.RibbonGroup11.Items.Add(Me.TlbDateConverter)
        Me.RibbonGroup11.Items.Add(Me.TlbAboutPrg)
        Me.RibbonGroup11.Items.Add(Me.TlbCalculator)
        Me.RibbonGroup11.Items.Add(Me.TlbMsg)
        Me.RibbonGroup11.Items.Add(Me.TlbFinance)
        Me.RibbonGroup11.Items.Add(Me.RibbonSeparator4)
        Me.RibbonGroup11.Items.Add(Me.TlbReports)
        Me.RibbonGroup11.Items.Add(Me.RibbonSeparator9)
        Me.RibbonGroup11.Items.Add(Me.TlbExit)
        Me.RibbonGroup11.Items.Add(Me.RibbonSeparator2)
        Me.RibbonGroup11.Name = "RibbonGroup11"
        Me.RibbonGroup11.Text = "تسهیلات"
        '
        'TlbDateConverter
        '
        Me.TlbDateConverter.Name = "TlbDateConverter"
        Me.TlbDateConverter.SmallImage = CType(resources.GetObject("TlbDateConverter.SmallImage"), System.Drawing.Image)
        Me.TlbDateConverter.Text = "تبدیل تاریخ"
        '
        'TlbAboutPrg
        '
        Me.TlbAboutPrg.Name = "TlbAboutPrg"
        Me.TlbAboutPrg.SmallImage = CType(resources.GetObject("TlbAboutPrg.SmallImage"), System.Drawing.Image)
        Me.TlbAboutPrg.Text = "درباره سیستم"
        '
        'TlbCalculator
        '
        Me.TlbCalculator.Name = "TlbCalculator"
        Me.TlbCalculator.SmallImage = CType(resources.GetObject("TlbCalculator.SmallImage"), System.Drawing.Image)
        Me.TlbCalculator.Text = "ماشين حساب"
        '
        'TlbMsg
        '
        Me.TlbMsg.Name = "TlbMsg"
        Me.TlbMsg.SmallImage = CType(resources.GetObject("TlbMsg.SmallImage"), System.Drawing.Image)
        Me.TlbMsg.Text = "پیام نما"
        '
        'TlbFinance
        '
        Me.TlbFinance.Name = "TlbFinance"
        Me.TlbFinance.SmallImage = CType(resources.GetObject("TlbFinance.SmallImage"), System.Drawing.Image)
        Me.TlbFinance.Text = "سال مالی"
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.Name = "RibbonSeparator4"
        '
        'TlbReports
        '
        Me.TlbReports.Name = "TlbReports"
        Me.TlbReports.SmallImage = CType(resources.GetObject("TlbReports.SmallImage"), System.Drawing.Image)
        Me.TlbReports.Text = "درخت گزارشات"
        '
        'RibbonSeparator9
        '
        Me.RibbonSeparator9.Name = "RibbonSeparator9"
        '
        'TlbExit
        '
        Me.TlbExit.Name = "TlbExit"
        Me.TlbExit.SmallImage = CType(resources.GetObject("TlbExit.SmallImage"), System.Drawing.Image)
        Me.TlbExit.Text = "خروج"
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup21)
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup22)
        Me.RibbonTab2.Name = "RibbonTab2"
        Me.RibbonTab2.Text = "جستجو"
        '
        'RibbonGroup21
        '
        Me.RibbonGroup21.Items.Add(Me.TxtSearch)
        Me.RibbonGroup21.Name = "RibbonGroup21"
        Me.RibbonGroup21.Text = "جستجو"
        '
        'TxtSearch
        '
        Me.TxtSearch.ForeColorInner = System.Drawing.Color.Black
        Me.TxtSearch.ForeColorOuter = System.Drawing.Color.Maroon
        Me.TxtSearch.ForeColorTextBox = System.Drawing.Color.SteelBlue
        Me.TxtSearch.Label = "جستجو"
        Me.TxtSearch.LabelWidth = 50
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Text = "تایپ کنید سپس ENTER"
        Me.TxtSearch.TextAreaWidth = 250
        '
        'RibbonGroup22
        '
        Me.RibbonGroup22.Items.Add(Me.SrchTot)
        Me.RibbonGroup22.Items.Add(Me.SrchAst)
        Me.RibbonGroup22.Items.Add(Me.SrchCost)
        Me.RibbonGroup22.Items.Add(Me.RibbonSeparator5)
        Me.RibbonGroup22.Items.Add(Me.SrchPcode)
        Me.RibbonGroup22.Items.Add(Me.SrchSemat)
        Me.RibbonGroup22.Items.Add(Me.SrchJob)
        Me.RibbonGroup22.Items.Add(Me.SrchDep)
        Me.RibbonGroup22.Items.Add(Me.SrchAsset)
        Me.RibbonGroup22.Items.Add(Me.RibbonSeparator6)
        Me.RibbonGroup22.Items.Add(Me.SrchGrpRP)
        Me.RibbonGroup22.Items.Add(Me.SrchRec)
        Me.RibbonGroup22.Items.Add(Me.SrchDlv)
        Me.RibbonGroup22.Items.Add(Me.SrchGood)
        Me.RibbonGroup22.Items.Add(Me.SrchDet)
        Me.RibbonGroup22.Name = "RibbonGroup22"
        Me.RibbonGroup22.Text = "نتایج جستجو"
        '
        'SrchTot
        '
        Me.SrchTot.DropDownAlign = C1.Win.C1Ribbon.DropDownAlignment.Right
        Me.SrchTot.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchTot.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchTot.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchTot.Name = "SrchTot"
        Me.SrchTot.Text = "کل"
        Me.SrchTot.TextAreaWidth = 100
        Me.SrchTot.ToolTip = "جستجو کل"
        '
        'SrchAst
        '
        Me.SrchAst.DropDownAlign = C1.Win.C1Ribbon.DropDownAlignment.Right
        Me.SrchAst.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchAst.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchAst.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchAst.Name = "SrchAst"
        Me.SrchAst.Text = "معین"
        Me.SrchAst.TextAreaWidth = 100
        Me.SrchAst.ToolTip = "جستجو معین"
        '
        'SrchCost
        '
        Me.SrchCost.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchCost.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchCost.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchCost.Name = "SrchCost"
        Me.SrchCost.Text = "مرکز"
        Me.SrchCost.TextAreaWidth = 100
        Me.SrchCost.ToolTip = "جستجو مرکز هزینه"
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.Name = "RibbonSeparator5"
        '
        'SrchPcode
        '
        Me.SrchPcode.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchPcode.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchPcode.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchPcode.Name = "SrchPcode"
        Me.SrchPcode.Text = "پرسنل"
        Me.SrchPcode.TextAreaWidth = 100
        Me.SrchPcode.ToolTip = "جستجو پرسنل"
        '
        'SrchSemat
        '
        Me.SrchSemat.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchSemat.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchSemat.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchSemat.Name = "SrchSemat"
        Me.SrchSemat.Text = "سمت"
        Me.SrchSemat.TextAreaWidth = 100
        Me.SrchSemat.ToolTip = "جستجو سمت"
        '
        'SrchJob
        '
        Me.SrchJob.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchJob.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchJob.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchJob.Name = "SrchJob"
        Me.SrchJob.Text = "شغل"
        Me.SrchJob.TextAreaWidth = 100
        Me.SrchJob.ToolTip = "جستجو شغل"
        '
        'SrchDep
        '
        Me.SrchDep.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchDep.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchDep.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchDep.Name = "SrchDep"
        Me.SrchDep.Text = "واحد"
        Me.SrchDep.TextAreaWidth = 100
        Me.SrchDep.ToolTip = "جستجو واحد"
        '
        'SrchAsset
        '
        Me.SrchAsset.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchAsset.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchAsset.ForeColorMenuItem = System.Drawing.Color.PeachPuff
        Me.SrchAsset.Name = "SrchAsset"
        Me.SrchAsset.Text = "اموال"
        Me.SrchAsset.TextAreaWidth = 100
        Me.SrchAsset.ToolTip = "جستجو اموال"
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.Name = "RibbonSeparator6"
        '
        'SrchGrpRP
        '
        Me.SrchGrpRP.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchGrpRP.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchGrpRP.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchGrpRP.Name = "SrchGrpRP"
        Me.SrchGrpRP.Text = "گروه"
        Me.SrchGrpRP.TextAreaWidth = 100
        Me.SrchGrpRP.ToolTip = "جستجو گروه منابع و مصارف"
        '
        'SrchRec
        '
        Me.SrchRec.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchRec.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchRec.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchRec.Name = "SrchRec"
        Me.SrchRec.Text = "منابع"
        Me.SrchRec.TextAreaWidth = 100
        Me.SrchRec.ToolTip = "جستجو منابع"
        '
        'SrchDlv
        '
        Me.SrchDlv.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchDlv.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchDlv.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchDlv.Name = "SrchDlv"
        Me.SrchDlv.Text = "مصارف"
        Me.SrchDlv.TextAreaWidth = 100
        Me.SrchDlv.ToolTip = "جستجو مصارف"
        '
        'SrchGood
        '
        Me.SrchGood.DropDownAlign = C1.Win.C1Ribbon.DropDownAlignment.Right
        Me.SrchGood.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchGood.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchGood.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchGood.Name = "SrchGood"
        Me.SrchGood.Text = "کالا"
        Me.SrchGood.TextAreaWidth = 120
        Me.SrchGood.ToolTip = "جستجو کالا"
        '
        'SrchDet
        '
        Me.SrchDet.DropDownAlign = C1.Win.C1Ribbon.DropDownAlignment.Right
        Me.SrchDet.DropDownStyle = C1.Win.C1Ribbon.RibbonComboBoxStyle.DropDownList
        Me.SrchDet.ForeColorInner = System.Drawing.Color.Maroon
        Me.SrchDet.ForeColorMenuItem = System.Drawing.Color.Maroon
        Me.SrchDet.Name = "SrchDet"
        Me.SrchDet.Text = "تفصیل"
        Me.SrchDet.TextAreaWidth = 120
        Me.SrchDet.ToolTip = "جستجو تفصیل"
        '
        'TlbSalesReps
        '
        Me.TlbSalesReps.Name = "TlbSalesReps"
        Me.TlbSalesReps.SmallImage = CType(resources.GetObject("TlbSalesReps.SmallImage"), System.Drawing.Image)
        Me.TlbSalesReps.Text = "گزارش فروش کالا"
        '
        'TlbRptTotalSupplier
        '
        Me.TlbRptTotalSupplier.Name = "TlbRptTotalSupplier"
        Me.TlbRptTotalSupplier.SmallImage = CType(resources.GetObject("TlbRptTotalSupplier.SmallImage"), System.Drawing.Image)
        Me.TlbRptTotalSupplier.Text = "گزارش کلي تامين کنندگان"
        '
        'TlbRptSalesFactOverSupplier
        '
        Me.TlbRptSalesFactOverSupplier.Name = "TlbRptSalesFactOverSupplier"
        Me.TlbRptSalesFactOverSupplier.SmallImage = CType(resources.GetObject("TlbRptSalesFactOverSupplier.SmallImage"), System.Drawing.Image)
        Me.TlbRptSalesFactOverSupplier.Text = "گزارش فروش تامين کنندگان در سطح فاکتور"
        '
        'Tlb
        '
        Me.Tlb.Name = "Tlb"
        Me.Tlb.SmallImage = CType(resources.GetObject("Tlb.SmallImage"), System.Drawing.Image)
        Me.Tlb.Text = "Button"
        '
        'UIPanelMgr
        '
        Me.UIPanelMgr.ContainerControl = Me
        Me.UIPanelMgr.OfficeColorScheme = Janus.Windows.UI.OfficeColorScheme.Office2003
        Me.UIPanelMgr.TabbedMdi = True
        Me.UIPanelMgr.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.OfficeOneNote
        '
        'frmSaleMan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 428)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.tlbMainJM)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmSaleMan"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مدیریت فروش"
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Office2010Blue
        Me.tlbMainJM.ResumeLayout(False)
        Me.tlbMainJM.PerformLayout()
        Me.RT_pop_reportTree.ResumeLayout(False)
        Me.RTG_pop_deptree.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UIPanelMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nodeImages As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents C1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Friend WithEvents RibbonApplicationMenu1 As C1.Win.C1Ribbon.RibbonApplicationMenu
    Friend WithEvents BOptions As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents BExit As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents MainBase As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents LBases As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LMBases As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents MainFactor As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents LFactor As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LArzyabi As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents BaseInf As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents LGood As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LDetailBuy As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LCompDetail As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LTimeGood As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LGoodGroup As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator7 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents LArzFee As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator8 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents LFeerole As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LRoleBForje As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LRoleBAward As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LRoleBAwardR As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents MainTashil As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents LFinanceYear As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LDateConvert As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LPassChange As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LCalculator As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LGame As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LDesktoppic As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LAboutPrg As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents LODBC As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents MainRepTree As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents MainExit As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonConfigToolBar1 As C1.Win.C1Ribbon.RibbonConfigToolBar
    Friend WithEvents RibbonQat1 As C1.Win.C1Ribbon.RibbonQat
    Friend WithEvents RibbonTab1 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonSeparator10 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonSeparator9 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents TlbFinance As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbDateConverter As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbCalculator As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbAboutPrg As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbMsg As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents TlbReports As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator4 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents TlbExit As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup2 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents TlbReq As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbReqOk As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbFact As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbRepFactGood As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbRepPromotion As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbRetFact As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbSaleManager As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbInVReps As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbSalesReps As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbRptTotalSupplier As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbRptSalesFactOverSupplier As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonTab2 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonGroup21 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents TxtSearch As C1.Win.C1Ribbon.RibbonTextBox
    Friend WithEvents RibbonGroup22 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents SrchTot As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchAst As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchCost As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents RibbonSeparator5 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents SrchPcode As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchSemat As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchJob As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchDep As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchAsset As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents RibbonSeparator6 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents SrchGrpRP As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchRec As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchDlv As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchGood As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents SrchDet As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents RibbonGroup11 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonSeparator91 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents UIPanelMgr As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents TlbmnuRepInv As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents Tlb As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbmnuRepSale As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents Tlb1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbmnuRepSupp As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents Tlb11 As C1.Win.C1Ribbon.RibbonButton
End Class
