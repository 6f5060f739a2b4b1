Partial Class frmGRDBchildGrid
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGRDBchildGrid))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.tlbmain = New System.Windows.Forms.ToolStrip()
        Me.TlbExit = New System.Windows.Forms.ToolStripButton()
        Me.TlbStatus = New System.Windows.Forms.ToolStripButton()
        Me.Tlbchap = New System.Windows.Forms.ToolStripButton()
        Me.TlbDel = New System.Windows.Forms.ToolStripButton()
        Me.TlbModify = New System.Windows.Forms.ToolStripButton()
        Me.TlbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.TlbNew = New System.Windows.Forms.ToolStripButton()
        Me.TlbLoad = New System.Windows.Forms.ToolStripButton()
        Me.TlbSend = New System.Windows.Forms.ToolStripButton()
        Me.TlbRefrence = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HeaderRelation = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailRelation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssCommand2 = New System.Windows.Forms.ToolStripButton()
        Me.Text1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ssCommand1 = New System.Windows.Forms.ToolStripButton()
        Me.cmdFilter = New System.Windows.Forms.ToolStripButton()
        Me.CmdRmvFilter = New System.Windows.Forms.ToolStripButton()
        Me.cmdHelp1 = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblBackNo = New System.Windows.Forms.Label()
        Me.Lblsumnreds = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DetailDesc2 = New System.Windows.Forms.TextBox()
        Me.LblsumPrice = New System.Windows.Forms.Label()
        Me.DetailCode2 = New System.Windows.Forms.TextBox()
        Me.RDNo = New System.Windows.Forms.TextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.DetailName2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DetailDesc1 = New System.Windows.Forms.TextBox()
        Me.DetailCode1 = New System.Windows.Forms.TextBox()
        Me.Inv = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DetailName1 = New System.Windows.Forms.Label()
        Me.StrDate = New System.Windows.Forms.MaskedTextBox()
        Me.Lblsumreds = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.txtFind = New C1.Win.C1Input.C1DropDownControl()
        Me.lblerr = New System.Windows.Forms.Label()
        Me.btnfildel = New System.Windows.Forms.Button()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.Main = New C1.Win.C1Command.C1DockingTabPage()
        Me.GridSplitContainer1 = New DevExpress.XtraGrid.GridSplitContainer()
        Me.GoodGrid = New Global.Inv.MyXtraGrid.MyGridControl()
        Me.GridView1 = New Global.Inv.MyXtraGrid.MyGridView()
        Me.Rowid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GoodCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GoodName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CountUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UnitsRatio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Fee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Amount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Credit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.AdvBandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.NReds = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Reds = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Creditdays = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BGoodCode = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Stock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MRed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MReds = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.valcmred = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.valcmreds = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Datecred = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Datecredstr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Javayez = New C1.Win.C1Command.C1DockingTabPage()
        Me.GoodgridJavayez = New Global.Inv.MyXtraGrid.MyGridControl()
        Me.GridView2 = New Global.Inv.MyXtraGrid.MyGridView()
        Me.JRowId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JGoodCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JGoodName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JCountUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JUnitsRatio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JCredit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JStock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JDatecred = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JDatecredstr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JMRed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.JMReds = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.tlbmain.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.Main.SuspendLayout()
        CType(Me.GridSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Javayez.SuspendLayout()
        CType(Me.GoodgridJavayez, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1MinSize = 10
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(857, 702)
        Me.SplitContainer1.SplitterDistance = 120
        Me.SplitContainer1.TabIndex = 1
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tlbmain)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer2.Size = New System.Drawing.Size(855, 118)
        Me.SplitContainer2.SplitterDistance = 31
        Me.SplitContainer2.TabIndex = 0
        Me.SplitContainer2.TabStop = False
        '
        'tlbmain
        '
        Me.tlbmain.AutoSize = False
        Me.tlbmain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbmain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tlbmain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbExit, Me.TlbStatus, Me.Tlbchap, Me.TlbDel, Me.TlbModify, Me.TlbSaveAs, Me.TlbNew, Me.TlbLoad, Me.TlbSend, Me.TlbRefrence, Me.ssCommand2, Me.Text1, Me.ssCommand1, Me.cmdFilter, Me.CmdRmvFilter, Me.cmdHelp1})
        Me.tlbmain.Location = New System.Drawing.Point(0, 0)
        Me.tlbmain.Name = "tlbmain"
        Me.tlbmain.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.tlbmain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tlbmain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tlbmain.Size = New System.Drawing.Size(855, 42)
        Me.tlbmain.Stretch = True
        Me.tlbmain.TabIndex = 56
        '
        'TlbExit
        '
        Me.TlbExit.AutoSize = False
        Me.TlbExit.Image = CType(resources.GetObject("TlbExit.Image"), System.Drawing.Image)
        Me.TlbExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbExit.Name = "TlbExit"
        Me.TlbExit.Size = New System.Drawing.Size(50, 40)
        Me.TlbExit.ToolTipText = "خروج"
        '
        'TlbStatus
        '
        Me.TlbStatus.AutoSize = False
        Me.TlbStatus.Enabled = False
        Me.TlbStatus.Image = CType(resources.GetObject("TlbStatus.Image"), System.Drawing.Image)
        Me.TlbStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbStatus.Name = "TlbStatus"
        Me.TlbStatus.Size = New System.Drawing.Size(50, 40)
        Me.TlbStatus.ToolTipText = "وضعیت فروش ووصول مشتری"
        '
        'Tlbchap
        '
        Me.Tlbchap.AutoSize = False
        Me.Tlbchap.Enabled = False
        Me.Tlbchap.Image = CType(resources.GetObject("Tlbchap.Image"), System.Drawing.Image)
        Me.Tlbchap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tlbchap.Name = "Tlbchap"
        Me.Tlbchap.Size = New System.Drawing.Size(50, 40)
        Me.Tlbchap.ToolTipText = " چاپ : CTRL+ P"
        '
        'TlbDel
        '
        Me.TlbDel.AutoSize = False
        Me.TlbDel.Enabled = False
        Me.TlbDel.Image = CType(resources.GetObject("TlbDel.Image"), System.Drawing.Image)
        Me.TlbDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbDel.Name = "TlbDel"
        Me.TlbDel.Size = New System.Drawing.Size(50, 40)
        Me.TlbDel.ToolTipText = "حذف"
        '
        'TlbModify
        '
        Me.TlbModify.AutoSize = False
        Me.TlbModify.Enabled = False
        Me.TlbModify.Image = CType(resources.GetObject("TlbModify.Image"), System.Drawing.Image)
        Me.TlbModify.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbModify.Name = "TlbModify"
        Me.TlbModify.Size = New System.Drawing.Size(50, 40)
        Me.TlbModify.ToolTipText = "اصلاح"
        '
        'TlbSaveAs
        '
        Me.TlbSaveAs.AutoSize = False
        Me.TlbSaveAs.Image = CType(resources.GetObject("TlbSaveAs.Image"), System.Drawing.Image)
        Me.TlbSaveAs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSaveAs.Name = "TlbSaveAs"
        Me.TlbSaveAs.Size = New System.Drawing.Size(50, 40)
        Me.TlbSaveAs.ToolTipText = "ثبت"
        '
        'TlbNew
        '
        Me.TlbNew.AutoSize = False
        Me.TlbNew.Image = CType(resources.GetObject("TlbNew.Image"), System.Drawing.Image)
        Me.TlbNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbNew.Name = "TlbNew"
        Me.TlbNew.Size = New System.Drawing.Size(50, 40)
        Me.TlbNew.ToolTipText = "جدید"
        '
        'TlbLoad
        '
        Me.TlbLoad.AutoSize = False
        Me.TlbLoad.Image = CType(resources.GetObject("TlbLoad.Image"), System.Drawing.Image)
        Me.TlbLoad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbLoad.Name = "TlbLoad"
        Me.TlbLoad.Size = New System.Drawing.Size(50, 40)
        Me.TlbLoad.ToolTipText = "بازيابي"
        '
        'TlbSend
        '
        Me.TlbSend.AutoSize = False
        Me.TlbSend.Image = CType(resources.GetObject("TlbSend.Image"), System.Drawing.Image)
        Me.TlbSend.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSend.Name = "TlbSend"
        Me.TlbSend.Size = New System.Drawing.Size(50, 40)
        Me.TlbSend.ToolTipText = "ارسال پیامکی"
        '
        'TlbRefrence
        '
        Me.TlbRefrence.AutoSize = False
        Me.TlbRefrence.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HeaderRelation, Me.DetailRelation})
        Me.TlbRefrence.Image = CType(resources.GetObject("TlbRefrence.Image"), System.Drawing.Image)
        Me.TlbRefrence.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbRefrence.Name = "TlbRefrence"
        Me.TlbRefrence.Size = New System.Drawing.Size(60, 26)
        Me.TlbRefrence.ToolTipText = "ارجاعات"
        Me.TlbRefrence.Visible = False
        '
        'HeaderRelation
        '
        Me.HeaderRelation.Name = "HeaderRelation"
        Me.HeaderRelation.Size = New System.Drawing.Size(134, 22)
        Me.HeaderRelation.Tag = """H"""
        Me.HeaderRelation.Text = "ارجاع سربرگ"
        Me.HeaderRelation.ToolTipText = "ارجاع سربرگ"
        '
        'DetailRelation
        '
        Me.DetailRelation.Name = "DetailRelation"
        Me.DetailRelation.Size = New System.Drawing.Size(134, 22)
        Me.DetailRelation.Tag = """D"""
        Me.DetailRelation.Text = "ارجاع اقلام"
        Me.DetailRelation.ToolTipText = "ارجاع اقلام"
        '
        'ssCommand2
        '
        Me.ssCommand2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ssCommand2.AutoSize = False
        Me.ssCommand2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ssCommand2.Image = CType(resources.GetObject("ssCommand2.Image"), System.Drawing.Image)
        Me.ssCommand2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ssCommand2.Name = "ssCommand2"
        Me.ssCommand2.RightToLeftAutoMirrorImage = True
        Me.ssCommand2.Size = New System.Drawing.Size(50, 40)
        Me.ssCommand2.Text = "Move next"
        Me.ssCommand2.ToolTipText = "رکوردبعدی"
        '
        'Text1
        '
        Me.Text1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Text1.Margin = New System.Windows.Forms.Padding(3)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(100, 36)
        Me.Text1.Text = "حركت روي" & ChrW(&H200C) & "اسناد"
        Me.Text1.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ssCommand1
        '
        Me.ssCommand1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ssCommand1.AutoSize = False
        Me.ssCommand1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ssCommand1.Image = CType(resources.GetObject("ssCommand1.Image"), System.Drawing.Image)
        Me.ssCommand1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ssCommand1.Name = "ssCommand1"
        Me.ssCommand1.RightToLeftAutoMirrorImage = True
        Me.ssCommand1.Size = New System.Drawing.Size(50, 40)
        Me.ssCommand1.Text = "Move previous"
        Me.ssCommand1.ToolTipText = "رکوردقبلی"
        '
        'cmdFilter
        '
        Me.cmdFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFilter.AutoSize = False
        Me.cmdFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFilter.Image = CType(resources.GetObject("cmdFilter.Image"), System.Drawing.Image)
        Me.cmdFilter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.Size = New System.Drawing.Size(50, 40)
        Me.cmdFilter.Text = "ToolStripButton1"
        Me.cmdFilter.ToolTipText = "فیلتر"
        '
        'CmdRmvFilter
        '
        Me.CmdRmvFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CmdRmvFilter.AutoSize = False
        Me.CmdRmvFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdRmvFilter.Image = CType(resources.GetObject("CmdRmvFilter.Image"), System.Drawing.Image)
        Me.CmdRmvFilter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdRmvFilter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.CmdRmvFilter.Name = "CmdRmvFilter"
        Me.CmdRmvFilter.Size = New System.Drawing.Size(50, 40)
        Me.CmdRmvFilter.Text = "ToolStripButton1"
        Me.CmdRmvFilter.ToolTipText = "حذف فیلتر"
        '
        'cmdHelp1
        '
        Me.cmdHelp1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdHelp1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdHelp1.Image = CType(resources.GetObject("cmdHelp1.Image"), System.Drawing.Image)
        Me.cmdHelp1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHelp1.Name = "cmdHelp1"
        Me.cmdHelp1.Size = New System.Drawing.Size(23, 39)
        Me.cmdHelp1.Text = "?"
        Me.cmdHelp1.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.10526!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.356725!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.730994!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.56725!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.05848!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.09357!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.340087!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.471896!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblBackNo, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lblsumnreds, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailDesc2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblsumPrice, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailCode2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.RDNo, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFinancYear, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailName2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailDesc1, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailCode1, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Inv, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DetailName1, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.StrDate, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lblsumreds, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(855, 83)
        Me.TableLayoutPanel1.TabIndex = 83
        '
        'lblBackNo
        '
        Me.lblBackNo.AutoSize = True
        Me.lblBackNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblBackNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBackNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBackNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBackNo.Location = New System.Drawing.Point(800, 0)
        Me.lblBackNo.Name = "lblBackNo"
        Me.lblBackNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBackNo.Size = New System.Drawing.Size(44, 13)
        Me.lblBackNo.TabIndex = 76
        Me.lblBackNo.Text = ": شماره"
        Me.lblBackNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lblsumnreds
        '
        Me.Lblsumnreds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lblsumnreds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblsumnreds.ForeColor = System.Drawing.Color.ForestGreen
        Me.Lblsumnreds.Location = New System.Drawing.Point(11, 54)
        Me.Lblsumnreds.Name = "Lblsumnreds"
        Me.Lblsumnreds.Size = New System.Drawing.Size(175, 22)
        Me.Lblsumnreds.TabIndex = 10
        Me.Lblsumnreds.Text = "0"
        Me.Lblsumnreds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(437, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = " :ریال جوایز مجاز"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(800, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = ": جمع کل"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DetailDesc2
        '
        Me.DetailDesc2.AcceptsReturn = True
        Me.DetailDesc2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailDesc2.BackColor = System.Drawing.Color.Beige
        Me.DetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc2.Enabled = False
        Me.DetailDesc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc2.ForeColor = System.Drawing.Color.Black
        Me.DetailDesc2.Location = New System.Drawing.Point(3, 30)
        Me.DetailDesc2.MaxLength = 0
        Me.DetailDesc2.Name = "DetailDesc2"
        Me.DetailDesc2.ReadOnly = True
        Me.DetailDesc2.Size = New System.Drawing.Size(183, 21)
        Me.DetailDesc2.TabIndex = 81
        Me.DetailDesc2.TabStop = False
        Me.DetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblsumPrice
        '
        Me.LblsumPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblsumPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblsumPrice.ForeColor = System.Drawing.Color.Maroon
        Me.LblsumPrice.Location = New System.Drawing.Point(730, 54)
        Me.LblsumPrice.Name = "LblsumPrice"
        Me.LblsumPrice.Size = New System.Drawing.Size(64, 22)
        Me.LblsumPrice.TabIndex = 5
        Me.LblsumPrice.Text = "0"
        Me.LblsumPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DetailCode2
        '
        Me.DetailCode2.AcceptsReturn = True
        Me.DetailCode2.BackColor = System.Drawing.SystemColors.Window
        Me.DetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode2.ForeColor = System.Drawing.Color.Black
        Me.DetailCode2.Location = New System.Drawing.Point(192, 30)
        Me.DetailCode2.MaxLength = 8
        Me.DetailCode2.Name = "DetailCode2"
        Me.DetailCode2.Size = New System.Drawing.Size(74, 21)
        Me.DetailCode2.TabIndex = 3
        Me.DetailCode2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RDNo
        '
        Me.RDNo.AcceptsReturn = True
        Me.RDNo.BackColor = System.Drawing.SystemColors.Info
        Me.RDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RDNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RDNo.Enabled = False
        Me.RDNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RDNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RDNo.Location = New System.Drawing.Point(729, 3)
        Me.RDNo.MaxLength = 6
        Me.RDNo.Name = "RDNo"
        Me.RDNo.Size = New System.Drawing.Size(64, 22)
        Me.RDNo.TabIndex = 4
        Me.RDNo.TabStop = False
        Me.RDNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(681, 3)
        Me.txtFinancYear.MaxLength = 5
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.ReadOnly = True
        Me.txtFinancYear.Size = New System.Drawing.Size(42, 22)
        Me.txtFinancYear.TabIndex = 75
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.Text = "1379"
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailName2
        '
        Me.DetailName2.AutoSize = True
        Me.DetailName2.BackColor = System.Drawing.SystemColors.Control
        Me.DetailName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName2.Location = New System.Drawing.Point(272, 27)
        Me.DetailName2.Name = "DetailName2"
        Me.DetailName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName2.Size = New System.Drawing.Size(43, 13)
        Me.DetailName2.TabIndex = 82
        Me.DetailName2.Text = ": ویزیتور"
        Me.DetailName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(437, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = ": شعبه"
        '
        'DetailDesc1
        '
        Me.DetailDesc1.AcceptsReturn = True
        Me.DetailDesc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailDesc1.BackColor = System.Drawing.Color.Beige
        Me.DetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc1.Enabled = False
        Me.DetailDesc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc1.ForeColor = System.Drawing.Color.Black
        Me.DetailDesc1.Location = New System.Drawing.Point(523, 30)
        Me.DetailDesc1.MaxLength = 0
        Me.DetailDesc1.Name = "DetailDesc1"
        Me.DetailDesc1.ReadOnly = True
        Me.DetailDesc1.Size = New System.Drawing.Size(200, 21)
        Me.DetailDesc1.TabIndex = 78
        Me.DetailDesc1.TabStop = False
        Me.DetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailCode1
        '
        Me.DetailCode1.AcceptsReturn = True
        Me.DetailCode1.BackColor = System.Drawing.SystemColors.Window
        Me.DetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode1.ForeColor = System.Drawing.Color.Black
        Me.DetailCode1.Location = New System.Drawing.Point(729, 30)
        Me.DetailCode1.MaxLength = 8
        Me.DetailCode1.Name = "DetailCode1"
        Me.DetailCode1.Size = New System.Drawing.Size(64, 21)
        Me.DetailCode1.TabIndex = 2
        Me.DetailCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Inv
        '
        Me.Inv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Inv.BackColor = System.Drawing.SystemColors.Info
        Me.Inv.DisplayMember = "InvName"
        Me.Inv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Inv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Inv.FormattingEnabled = True
        Me.Inv.Location = New System.Drawing.Point(321, 3)
        Me.Inv.Name = "Inv"
        Me.Inv.Size = New System.Drawing.Size(110, 21)
        Me.Inv.TabIndex = 0
        Me.Inv.ValueMember = "InvCode"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(272, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = ": تاریخ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DetailName1
        '
        Me.DetailName1.AutoSize = True
        Me.DetailName1.BackColor = System.Drawing.SystemColors.Control
        Me.DetailName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName1.Location = New System.Drawing.Point(800, 27)
        Me.DetailName1.Name = "DetailName1"
        Me.DetailName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName1.Size = New System.Drawing.Size(51, 13)
        Me.DetailName1.TabIndex = 79
        Me.DetailName1.Text = ": مشتری"
        Me.DetailName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'StrDate
        '
        Me.StrDate.AllowPromptAsInput = False
        Me.StrDate.BackColor = System.Drawing.SystemColors.Info
        Me.StrDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StrDate.Location = New System.Drawing.Point(192, 3)
        Me.StrDate.Mask = "####/##/##"
        Me.StrDate.Name = "StrDate"
        Me.StrDate.Size = New System.Drawing.Size(74, 22)
        Me.StrDate.TabIndex = 1
        Me.StrDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.StrDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Lblsumreds
        '
        Me.Lblsumreds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lblsumreds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblsumreds.ForeColor = System.Drawing.Color.Maroon
        Me.Lblsumreds.Location = New System.Drawing.Point(321, 54)
        Me.Lblsumreds.Name = "Lblsumreds"
        Me.Lblsumreds.Size = New System.Drawing.Size(110, 22)
        Me.Lblsumreds.TabIndex = 5
        Me.Lblsumreds.Text = "0"
        Me.Lblsumreds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(192, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ": ک.جنسی"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtFind)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblerr)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnfildel)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.C1DockingTab1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.C1CommandDock1)
        Me.SplitContainer3.Size = New System.Drawing.Size(855, 576)
        Me.SplitContainer3.SplitterDistance = 33
        Me.SplitContainer3.TabIndex = 0
        '
        'txtFind
        '
        Me.txtFind.AllowDrop = True
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.AutoSize = False
        Me.txtFind.BackColor = System.Drawing.Color.Beige
        Me.txtFind.BorderColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFind.DisableOnNoData = False
        Me.txtFind.DropDownFormAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.Right
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFind.InterceptArrowKeys = False
        Me.txtFind.Location = New System.Drawing.Point(432, 4)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.NumericInput = False
        Me.txtFind.Size = New System.Drawing.Size(329, 22)
        Me.txtFind.TabIndex = 3
        Me.txtFind.Tag = Nothing
        Me.txtFind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFind.TrimStart = True
        Me.txtFind.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.txtFind.VisualStyleBaseStyle = CType(7, C1.Win.C1Input.VisualStyle)
        '
        'lblerr
        '
        Me.lblerr.AutoSize = True
        Me.lblerr.ForeColor = System.Drawing.Color.DeepPink
        Me.lblerr.Location = New System.Drawing.Point(3, 0)
        Me.lblerr.Name = "lblerr"
        Me.lblerr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblerr.Size = New System.Drawing.Size(0, 13)
        Me.lblerr.TabIndex = 2
        '
        'btnfildel
        '
        Me.btnfildel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfildel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnfildel.Image = CType(resources.GetObject("btnfildel.Image"), System.Drawing.Image)
        Me.btnfildel.Location = New System.Drawing.Point(767, 4)
        Me.btnfildel.Name = "btnfildel"
        Me.btnfildel.Size = New System.Drawing.Size(77, 24)
        Me.btnfildel.TabIndex = 1
        Me.btnfildel.TabStop = False
        Me.btnfildel.UseVisualStyleBackColor = True
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1DockingTab1.Controls.Add(Me.Main)
        Me.C1DockingTab1.Controls.Add(Me.Javayez)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 0)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedTabBold = True
        Me.C1DockingTab1.Size = New System.Drawing.Size(855, 539)
        Me.C1DockingTab1.TabIndex = 13
        Me.C1DockingTab1.TabSizeMode = CType(2, C1.Win.C1Command.TabSizeModeEnum)
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = CType(7, C1.Win.C1Command.TabStyleEnum)
        Me.C1DockingTab1.UIStrings.Content = New String() {"DockingTabCloseTooltip:بستن", "DockingTabScrollPrevTooltip:چپ", "DockingTabScrollNextTooltip:راست", "DockingTabPinTooltip:مخفی"}
        Me.C1DockingTab1.VisualStyle = CType(3, C1.Win.C1Command.VisualStyle)
        Me.C1DockingTab1.VisualStyleBase = CType(3, C1.Win.C1Command.VisualStyle)
        '
        'Main
        '
        Me.Main.Controls.Add(Me.GridSplitContainer1)
        Me.Main.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Main.Image = CType(resources.GetObject("Main.Image"), System.Drawing.Image)
        Me.Main.Location = New System.Drawing.Point(1, 29)
        Me.Main.Name = "Main"
        Me.Main.Size = New System.Drawing.Size(853, 509)
        Me.Main.TabBackColor = System.Drawing.Color.Khaki
        Me.Main.TabBackColorSelected = System.Drawing.Color.Khaki
        Me.Main.TabIndex = 0
        Me.Main.TabStop = False
        Me.Main.Text = "اصلی"
        '
        'GridSplitContainer1
        '
        Me.GridSplitContainer1.AppearanceCaption.Options.UseTextOptions = True
        Me.GridSplitContainer1.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSplitContainer1.Grid = Me.GoodGrid
        Me.GridSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.GridSplitContainer1.Name = "GridSplitContainer1"
        '
        'GridSplitContainer1.Panel1
        '
        Me.GridSplitContainer1.Panel1.AppearanceCaption.Options.UseTextOptions = True
        Me.GridSplitContainer1.Panel1.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridSplitContainer1.Panel1.Controls.Add(Me.GoodGrid)
        Me.GridSplitContainer1.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.GridSplitContainer1.Panel1.Name = ""
        Me.GridSplitContainer1.Panel1.Size = New System.Drawing.Size(853, 509)
        Me.GridSplitContainer1.Panel1.TabIndex = 0
        Me.GridSplitContainer1.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.GridSplitContainer1.Panel2.Name = ""
        Me.GridSplitContainer1.Panel2.TabIndex = 1
        Me.GridSplitContainer1.Panel2.Visible = False
        Me.GridSplitContainer1.Size = New System.Drawing.Size(853, 509)
        Me.GridSplitContainer1.TabIndex = 0
        '
        'GoodGrid
        '
        Me.GoodGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GoodGrid.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodGrid.Location = New System.Drawing.Point(0, 0)
        Me.GoodGrid.MainView = Me.GridView1
        Me.GoodGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.GoodGrid.Name = "GoodGrid"
        Me.GoodGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemGridLookUpEdit1})
        Me.GoodGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoodGrid.Size = New System.Drawing.Size(853, 509)
        Me.GoodGrid.TabIndex = 0
        Me.GoodGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FilterPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.GroupFooter.Options.UseTextOptions = True
        Me.GridView1.Appearance.GroupPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.GroupRow.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.Preview.Options.UseTextOptions = True
        Me.GridView1.Appearance.Row.Options.UseTextOptions = True
        Me.GridView1.AppearancePrint.GroupRow.Options.UseTextOptions = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Rowid, Me.GoodCode, Me.GoodName, Me.CountUnit, Me.UnitsRatio, Me.Fee, Me.Amount, Me.Credit, Me.Stock, Me.Price, Me.MRed, Me.MReds, Me.valcmred, Me.valcmreds, Me.Datecred, Me.Datecredstr})
        Me.GridView1.GridControl = Me.GoodGrid
        Me.GridView1.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.GridView1.OptionsBehavior.SummariesIgnoreNullValues = True
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowColumnResizing = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsFind.FindDelay = 200
        Me.GridView1.OptionsFind.FindFilterColumns = "GoodName;GoodCode"
        Me.GridView1.OptionsView.ShowGroupedColumns = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'Rowid
        '
        Me.Rowid.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.Rowid.AppearanceCell.Options.UseBackColor = True
        Me.Rowid.AppearanceCell.Options.UseTextOptions = True
        Me.Rowid.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Rowid.AppearanceHeader.Options.UseTextOptions = True
        Me.Rowid.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Rowid.Caption = "ردیف"
        Me.Rowid.DisplayFormat.FormatString = "n0"
        Me.Rowid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Rowid.FieldName = "RowId"
        Me.Rowid.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.Rowid.MinWidth = 40
        Me.Rowid.Name = "Rowid"
        Me.Rowid.OptionsColumn.AllowEdit = False
        Me.Rowid.OptionsColumn.AllowFocus = False
        Me.Rowid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Rowid.OptionsColumn.TabStop = False
        Me.Rowid.UnboundExpression = "0"
        Me.Rowid.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Rowid.Visible = True
        Me.Rowid.VisibleIndex = 8
        Me.Rowid.Width = 48
        '
        'GoodCode
        '
        Me.GoodCode.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.GoodCode.AppearanceCell.Options.UseBackColor = True
        Me.GoodCode.AppearanceCell.Options.UseTextOptions = True
        Me.GoodCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GoodCode.AppearanceHeader.Options.UseTextOptions = True
        Me.GoodCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GoodCode.Caption = "کدکالا"
        Me.GoodCode.FieldName = "GoodCode"
        Me.GoodCode.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.OptionsColumn.AllowEdit = False
        Me.GoodCode.OptionsColumn.AllowFocus = False
        Me.GoodCode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GoodCode.OptionsColumn.FixedWidth = True
        Me.GoodCode.OptionsColumn.TabStop = False
        Me.GoodCode.Visible = True
        Me.GoodCode.VisibleIndex = 7
        Me.GoodCode.Width = 50
        '
        'GoodName
        '
        Me.GoodName.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.GoodName.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GoodName.AppearanceCell.Options.UseBackColor = True
        Me.GoodName.AppearanceCell.Options.UseFont = True
        Me.GoodName.AppearanceCell.Options.UseTextOptions = True
        Me.GoodName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GoodName.AppearanceHeader.Options.UseTextOptions = True
        Me.GoodName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GoodName.Caption = "نام کالا"
        Me.GoodName.FieldName = "GoodName"
        Me.GoodName.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.GoodName.Name = "GoodName"
        Me.GoodName.OptionsColumn.AllowEdit = False
        Me.GoodName.OptionsColumn.AllowFocus = False
        Me.GoodName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GoodName.OptionsColumn.FixedWidth = True
        Me.GoodName.OptionsColumn.TabStop = False
        Me.GoodName.Visible = True
        Me.GoodName.VisibleIndex = 6
        Me.GoodName.Width = 231
        '
        'CountUnit
        '
        Me.CountUnit.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.CountUnit.AppearanceCell.Options.UseBackColor = True
        Me.CountUnit.AppearanceCell.Options.UseTextOptions = True
        Me.CountUnit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CountUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.CountUnit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CountUnit.Caption = "واحد"
        Me.CountUnit.FieldName = "CountUnit"
        Me.CountUnit.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.CountUnit.Name = "CountUnit"
        Me.CountUnit.OptionsColumn.AllowEdit = False
        Me.CountUnit.OptionsColumn.AllowFocus = False
        Me.CountUnit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.CountUnit.OptionsColumn.FixedWidth = True
        Me.CountUnit.OptionsColumn.TabStop = False
        Me.CountUnit.Visible = True
        Me.CountUnit.VisibleIndex = 5
        Me.CountUnit.Width = 60
        '
        'UnitsRatio
        '
        Me.UnitsRatio.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.UnitsRatio.AppearanceCell.Options.UseBackColor = True
        Me.UnitsRatio.AppearanceCell.Options.UseTextOptions = True
        Me.UnitsRatio.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.UnitsRatio.AppearanceHeader.Options.UseTextOptions = True
        Me.UnitsRatio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.UnitsRatio.Caption = "واحد 2"
        Me.UnitsRatio.FieldName = "UnitsRatio"
        Me.UnitsRatio.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.UnitsRatio.Name = "UnitsRatio"
        Me.UnitsRatio.OptionsColumn.AllowEdit = False
        Me.UnitsRatio.OptionsColumn.AllowFocus = False
        Me.UnitsRatio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.UnitsRatio.OptionsColumn.FixedWidth = True
        Me.UnitsRatio.OptionsColumn.TabStop = False
        Me.UnitsRatio.Visible = True
        Me.UnitsRatio.VisibleIndex = 4
        Me.UnitsRatio.Width = 60
        '
        'Fee
        '
        Me.Fee.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.Fee.AppearanceCell.Options.UseBackColor = True
        Me.Fee.AppearanceCell.Options.UseTextOptions = True
        Me.Fee.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fee.AppearanceHeader.Options.UseTextOptions = True
        Me.Fee.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fee.Caption = "فی"
        Me.Fee.DisplayFormat.FormatString = "n0"
        Me.Fee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Fee.FieldName = "Fee"
        Me.Fee.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.Fee.Name = "Fee"
        Me.Fee.OptionsColumn.AllowEdit = False
        Me.Fee.OptionsColumn.AllowFocus = False
        Me.Fee.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Fee.OptionsColumn.FixedWidth = True
        Me.Fee.OptionsColumn.TabStop = False
        Me.Fee.Visible = True
        Me.Fee.VisibleIndex = 3
        Me.Fee.Width = 60
        '
        'Amount
        '
        Me.Amount.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount.AppearanceCell.Options.UseFont = True
        Me.Amount.AppearanceCell.Options.UseTextOptions = True
        Me.Amount.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Amount.AppearanceHeader.Options.UseTextOptions = True
        Me.Amount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Amount.Caption = "مقدار"
        Me.Amount.DisplayFormat.FormatString = "n0"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.Amount.Name = "Amount"
        Me.Amount.OptionsColumn.AllowEdit = False
        Me.Amount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Amount.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 2
        Me.Amount.Width = 102
        '
        'Credit
        '
        Me.Credit.AppearanceCell.Options.UseTextOptions = True
        Me.Credit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Credit.AppearanceHeader.Options.UseTextOptions = True
        Me.Credit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Credit.Caption = "فرجه"
        Me.Credit.ColumnEdit = Me.RepositoryItemGridLookUpEdit1
        Me.Credit.FieldName = "ItemDesc1"
        Me.Credit.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.Credit.Name = "Credit"
        Me.Credit.OptionsColumn.AllowEdit = False
        Me.Credit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Credit.OptionsFilter.AllowAutoFilter = False
        Me.Credit.OptionsFilter.AllowFilter = False
        Me.Credit.Visible = True
        Me.Credit.VisibleIndex = 1
        Me.Credit.Width = 124
        '
        'RepositoryItemGridLookUpEdit1
        '
        Me.RepositoryItemGridLookUpEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepositoryItemGridLookUpEdit1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepositoryItemGridLookUpEdit1.Appearance.Options.UseFont = True
        Me.RepositoryItemGridLookUpEdit1.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit1.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFit
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemGridLookUpEdit1.DisplayMember = "ItemDesc1"
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.NullText = "[انتخاب شود...]"
        Me.RepositoryItemGridLookUpEdit1.NullValuePromptShowForEmptyValue = True
        Me.RepositoryItemGridLookUpEdit1.PopupFormSize = New System.Drawing.Size(400, 0)
        Me.RepositoryItemGridLookUpEdit1.ValueMember = "ItemDesc1"
        Me.RepositoryItemGridLookUpEdit1.View = Me.AdvBandedGridView1
        Me.RepositoryItemGridLookUpEdit1.ViewType = CType(3, DevExpress.XtraEditors.Repository.GridLookUpViewType)
        '
        'AdvBandedGridView1
        '
        Me.AdvBandedGridView1.Appearance.BandPanel.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.BandPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AdvBandedGridView1.Appearance.FilterPanel.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.GroupFooter.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.GroupPanel.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.GroupRow.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.Preview.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvBandedGridView1.Appearance.Row.Options.UseFont = True
        Me.AdvBandedGridView1.Appearance.Row.Options.UseTextOptions = True
        Me.AdvBandedGridView1.AppearancePrint.GroupRow.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand2, Me.gridBand3})
        Me.AdvBandedGridView1.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.BGoodCode, Me.Creditdays, Me.Reds, Me.NReds})
        Me.AdvBandedGridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.AdvBandedGridView1.Name = "AdvBandedGridView1"
        Me.AdvBandedGridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AdvBandedGridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AdvBandedGridView1.OptionsBehavior.AutoPopulateColumns = False
        Me.AdvBandedGridView1.OptionsBehavior.Editable = False
        Me.AdvBandedGridView1.OptionsBehavior.ReadOnly = True
        Me.AdvBandedGridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.AdvBandedGridView1.OptionsView.ColumnAutoWidth = True
        Me.AdvBandedGridView1.OptionsView.ShowGroupPanel = False
        Me.AdvBandedGridView1.PaintStyleName = "Flat"
        Me.AdvBandedGridView1.ScrollStyle = DevExpress.XtraGrid.Views.Grid.ScrollStyleFlags.LiveVertScroll
        '
        'gridBand2
        '
        Me.gridBand2.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridBand2.AppearanceHeader.Options.UseFont = True
        Me.gridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand2.Caption = "شرایط"
        Me.gridBand2.Columns.Add(Me.NReds)
        Me.gridBand2.Columns.Add(Me.Reds)
        Me.gridBand2.Columns.Add(Me.Creditdays)
        Me.gridBand2.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.gridBand2.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.gridBand2.MinWidth = 20
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.OptionsBand.AllowSize = False
        Me.gridBand2.OptionsBand.FixedWidth = True
        Me.gridBand2.RowCount = 2
        Me.gridBand2.ToolTip = "تعیین نوع شرایط"
        Me.gridBand2.Width = 288
        '
        'NReds
        '
        Me.NReds.AppearanceCell.Options.UseTextOptions = True
        Me.NReds.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NReds.AppearanceHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.NReds.AppearanceHeader.Options.UseFont = True
        Me.NReds.AppearanceHeader.Options.UseTextOptions = True
        Me.NReds.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NReds.Caption = "تخ.جنسی"
        Me.NReds.FieldName = "ItemDesc5"
        Me.NReds.Name = "NReds"
        Me.NReds.OptionsColumn.AllowEdit = False
        Me.NReds.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.NReds.OptionsColumn.AllowMove = False
        Me.NReds.OptionsColumn.AllowSize = False
        Me.NReds.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.NReds.OptionsColumn.FixedWidth = True
        Me.NReds.OptionsFilter.AllowFilter = False
        Me.NReds.Visible = True
        Me.NReds.Width = 96
        '
        'Reds
        '
        Me.Reds.AppearanceCell.Options.UseTextOptions = True
        Me.Reds.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Reds.AppearanceHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Reds.AppearanceHeader.Options.UseFont = True
        Me.Reds.AppearanceHeader.Options.UseTextOptions = True
        Me.Reds.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Reds.Caption = "تخ.ریالی"
        Me.Reds.FieldName = "ItemDesc2"
        Me.Reds.Name = "Reds"
        Me.Reds.OptionsColumn.AllowEdit = False
        Me.Reds.OptionsColumn.AllowMove = False
        Me.Reds.OptionsColumn.AllowSize = False
        Me.Reds.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Reds.OptionsColumn.FixedWidth = True
        Me.Reds.OptionsFilter.AllowFilter = False
        Me.Reds.Visible = True
        Me.Reds.Width = 96
        '
        'Creditdays
        '
        Me.Creditdays.AppearanceCell.Options.UseTextOptions = True
        Me.Creditdays.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Creditdays.AppearanceHeader.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Creditdays.AppearanceHeader.Options.UseFont = True
        Me.Creditdays.AppearanceHeader.Options.UseTextOptions = True
        Me.Creditdays.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Creditdays.Caption = "فرجه"
        Me.Creditdays.FieldName = "ItemDesc1"
        Me.Creditdays.Name = "Creditdays"
        Me.Creditdays.OptionsColumn.AllowEdit = False
        Me.Creditdays.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.Creditdays.OptionsColumn.AllowMove = False
        Me.Creditdays.OptionsColumn.AllowSize = False
        Me.Creditdays.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Creditdays.OptionsColumn.FixedWidth = True
        Me.Creditdays.OptionsFilter.AllowFilter = False
        Me.Creditdays.Visible = True
        Me.Creditdays.Width = 96
        '
        'gridBand3
        '
        Me.gridBand3.Caption = "نوع"
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.Visible = False
        Me.gridBand3.Width = 83
        '
        'BGoodCode
        '
        Me.BGoodCode.Caption = "BandedGridColumn1"
        Me.BGoodCode.FieldName = "BGoodCode"
        Me.BGoodCode.Name = "BGoodCode"
        Me.BGoodCode.OptionsColumn.AllowEdit = False
        Me.BGoodCode.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.BGoodCode.OptionsColumn.AllowMove = False
        Me.BGoodCode.OptionsColumn.AllowSize = False
        Me.BGoodCode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BGoodCode.OptionsColumn.FixedWidth = True
        Me.BGoodCode.OptionsColumn.TabStop = False
        Me.BGoodCode.OptionsFilter.AllowFilter = False
        '
        'Stock
        '
        Me.Stock.AppearanceCell.Options.UseTextOptions = True
        Me.Stock.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Stock.AppearanceHeader.Options.UseTextOptions = True
        Me.Stock.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Stock.Caption = "موجودی"
        Me.Stock.DisplayFormat.FormatString = "n0"
        Me.Stock.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Stock.FieldName = "SecondAmount"
        Me.Stock.Name = "Stock"
        Me.Stock.OptionsColumn.AllowEdit = False
        Me.Stock.OptionsColumn.AllowFocus = False
        Me.Stock.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stock.OptionsColumn.FixedWidth = True
        Me.Stock.OptionsColumn.TabStop = False
        Me.Stock.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.Stock.Visible = True
        Me.Stock.VisibleIndex = 0
        '
        'Price
        '
        Me.Price.Caption = "Pricec"
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.OptionsColumn.AllowEdit = False
        Me.Price.OptionsColumn.AllowFocus = False
        Me.Price.OptionsColumn.TabStop = False
        Me.Price.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Price.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        '
        'MRed
        '
        Me.MRed.Caption = "CMRed"
        Me.MRed.FieldName = "ItemDesc2"
        Me.MRed.Name = "MRed"
        Me.MRed.OptionsColumn.AllowEdit = False
        Me.MRed.OptionsColumn.AllowFocus = False
        Me.MRed.OptionsColumn.TabStop = False
        '
        'MReds
        '
        Me.MReds.Caption = "CMReds"
        Me.MReds.FieldName = "ItemDesc5"
        Me.MReds.Name = "MReds"
        Me.MReds.OptionsColumn.AllowEdit = False
        Me.MReds.OptionsColumn.AllowFocus = False
        Me.MReds.OptionsColumn.TabStop = False
        '
        'valcmred
        '
        Me.valcmred.Caption = "calcmdredc"
        Me.valcmred.FieldName = "valcmred"
        Me.valcmred.Name = "valcmred"
        Me.valcmred.OptionsColumn.AllowEdit = False
        Me.valcmred.OptionsColumn.AllowFocus = False
        Me.valcmred.OptionsColumn.TabStop = False
        Me.valcmred.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'valcmreds
        '
        Me.valcmreds.Caption = "valcmredc"
        Me.valcmreds.FieldName = "valcmreds"
        Me.valcmreds.Name = "valcmreds"
        Me.valcmreds.OptionsColumn.AllowEdit = False
        Me.valcmreds.OptionsColumn.AllowFocus = False
        Me.valcmreds.OptionsColumn.TabStop = False
        Me.valcmreds.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'Datecred
        '
        Me.Datecred.Caption = "DatecredC"
        Me.Datecred.FieldName = "Datecred"
        Me.Datecred.Name = "Datecred"
        Me.Datecred.OptionsColumn.AllowEdit = False
        Me.Datecred.OptionsColumn.AllowFocus = False
        Me.Datecred.OptionsColumn.TabStop = False
        '
        'Datecredstr
        '
        Me.Datecredstr.Caption = "DatecredstrC"
        Me.Datecredstr.FieldName = "Datecredstr"
        Me.Datecredstr.Name = "Datecredstr"
        Me.Datecredstr.OptionsColumn.AllowEdit = False
        Me.Datecredstr.OptionsColumn.AllowFocus = False
        Me.Datecredstr.OptionsColumn.TabStop = False
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemCalcEdit1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepositoryItemCalcEdit1.Appearance.Options.UseFont = True
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemCalcEdit1.ButtonsStyle = CType(5, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.RepositoryItemCalcEdit1.HideSelection = False
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        Me.RepositoryItemCalcEdit1.NullText = "0"
        Me.RepositoryItemCalcEdit1.NullValuePrompt = "مقدار عددی وارد شود"
        Me.RepositoryItemCalcEdit1.Precision = 0
        Me.RepositoryItemCalcEdit1.ShowPopupShadow = False
        '
        'Javayez
        '
        Me.Javayez.CaptionText = "جوایز"
        Me.Javayez.Controls.Add(Me.GoodgridJavayez)
        Me.Javayez.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Javayez.Image = CType(resources.GetObject("Javayez.Image"), System.Drawing.Image)
        Me.Javayez.Location = New System.Drawing.Point(1, 29)
        Me.Javayez.Name = "Javayez"
        Me.Javayez.Size = New System.Drawing.Size(853, 509)
        Me.Javayez.TabBackColor = System.Drawing.Color.DarkSeaGreen
        Me.Javayez.TabBackColorSelected = System.Drawing.Color.DarkSeaGreen
        Me.Javayez.TabIndex = 1
        Me.Javayez.TabStop = False
        Me.Javayez.Text = "جوایز"
        '
        'GoodgridJavayez
        '
        Me.GoodgridJavayez.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GoodgridJavayez.Location = New System.Drawing.Point(0, 0)
        Me.GoodgridJavayez.MainView = Me.GridView2
        Me.GoodgridJavayez.Margin = New System.Windows.Forms.Padding(2)
        Me.GoodgridJavayez.Name = "GoodgridJavayez"
        Me.GoodgridJavayez.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit2})
        Me.GoodgridJavayez.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoodgridJavayez.Size = New System.Drawing.Size(853, 509)
        Me.GoodgridJavayez.TabIndex = 1
        Me.GoodgridJavayez.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.FilterPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.FooterPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.GroupFooter.Options.UseTextOptions = True
        Me.GridView2.Appearance.GroupPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.GroupRow.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.Preview.Options.UseTextOptions = True
        Me.GridView2.Appearance.Row.Options.UseTextOptions = True
        Me.GridView2.AppearancePrint.GroupRow.Options.UseTextOptions = True
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.JRowId, Me.JGoodCode, Me.JGoodName, Me.JCountUnit, Me.JUnitsRatio, Me.JFee, Me.JAmount, Me.JCredit, Me.JStock, Me.JPrice, Me.JDatecred, Me.JDatecredstr, Me.JMRed, Me.JMReds})
        Me.GridView2.GridControl = Me.GoodgridJavayez
        Me.GridView2.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.Click
        Me.GridView2.OptionsBehavior.FocusLeaveOnTab = True
        Me.GridView2.OptionsBehavior.SummariesIgnoreNullValues = True
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowColumnResizing = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsFind.FindDelay = 200
        Me.GridView2.OptionsFind.FindFilterColumns = "GoodName;GoodCode"
        Me.GridView2.OptionsView.ShowGroupedColumns = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'JRowId
        '
        Me.JRowId.AppearanceCell.BackColor = System.Drawing.Color.Beige
        Me.JRowId.AppearanceCell.Options.UseBackColor = True
        Me.JRowId.AppearanceCell.Options.UseTextOptions = True
        Me.JRowId.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JRowId.AppearanceHeader.Options.UseTextOptions = True
        Me.JRowId.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JRowId.Caption = "ردیف"
        Me.JRowId.FieldName = "RowId"
        Me.JRowId.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JRowId.Name = "JRowId"
        Me.JRowId.OptionsColumn.AllowEdit = False
        Me.JRowId.OptionsColumn.AllowFocus = False
        Me.JRowId.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JRowId.OptionsColumn.TabStop = False
        Me.JRowId.ShowUnboundExpressionMenu = True
        Me.JRowId.Visible = True
        Me.JRowId.VisibleIndex = 8
        Me.JRowId.Width = 35
        '
        'JGoodCode
        '
        Me.JGoodCode.AppearanceCell.BackColor = System.Drawing.Color.Beige
        Me.JGoodCode.AppearanceCell.Options.UseBackColor = True
        Me.JGoodCode.AppearanceCell.Options.UseTextOptions = True
        Me.JGoodCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JGoodCode.AppearanceHeader.Options.UseTextOptions = True
        Me.JGoodCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JGoodCode.Caption = "کدکالا"
        Me.JGoodCode.FieldName = "GoodCode"
        Me.JGoodCode.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JGoodCode.Name = "JGoodCode"
        Me.JGoodCode.OptionsColumn.AllowEdit = False
        Me.JGoodCode.OptionsColumn.AllowFocus = False
        Me.JGoodCode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JGoodCode.OptionsColumn.FixedWidth = True
        Me.JGoodCode.OptionsColumn.TabStop = False
        Me.JGoodCode.Visible = True
        Me.JGoodCode.VisibleIndex = 7
        Me.JGoodCode.Width = 50
        '
        'JGoodName
        '
        Me.JGoodName.AppearanceCell.BackColor = System.Drawing.Color.Beige
        Me.JGoodName.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JGoodName.AppearanceCell.Options.UseBackColor = True
        Me.JGoodName.AppearanceCell.Options.UseFont = True
        Me.JGoodName.AppearanceCell.Options.UseTextOptions = True
        Me.JGoodName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JGoodName.AppearanceHeader.Options.UseTextOptions = True
        Me.JGoodName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JGoodName.Caption = "نام کالا"
        Me.JGoodName.FieldName = "GoodName"
        Me.JGoodName.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JGoodName.Name = "JGoodName"
        Me.JGoodName.OptionsColumn.AllowEdit = False
        Me.JGoodName.OptionsColumn.AllowFocus = False
        Me.JGoodName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JGoodName.OptionsColumn.FixedWidth = True
        Me.JGoodName.OptionsColumn.TabStop = False
        Me.JGoodName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.JGoodName.Visible = True
        Me.JGoodName.VisibleIndex = 6
        Me.JGoodName.Width = 231
        '
        'JCountUnit
        '
        Me.JCountUnit.AppearanceCell.BackColor = System.Drawing.Color.Beige
        Me.JCountUnit.AppearanceCell.Options.UseBackColor = True
        Me.JCountUnit.AppearanceCell.Options.UseTextOptions = True
        Me.JCountUnit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JCountUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.JCountUnit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JCountUnit.Caption = "واحد"
        Me.JCountUnit.FieldName = "CountUnit"
        Me.JCountUnit.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JCountUnit.Name = "JCountUnit"
        Me.JCountUnit.OptionsColumn.AllowEdit = False
        Me.JCountUnit.OptionsColumn.AllowFocus = False
        Me.JCountUnit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JCountUnit.OptionsColumn.FixedWidth = True
        Me.JCountUnit.OptionsColumn.TabStop = False
        Me.JCountUnit.Visible = True
        Me.JCountUnit.VisibleIndex = 5
        Me.JCountUnit.Width = 60
        '
        'JUnitsRatio
        '
        Me.JUnitsRatio.AppearanceCell.BackColor = System.Drawing.Color.Beige
        Me.JUnitsRatio.AppearanceCell.Options.UseBackColor = True
        Me.JUnitsRatio.AppearanceCell.Options.UseTextOptions = True
        Me.JUnitsRatio.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JUnitsRatio.AppearanceHeader.Options.UseTextOptions = True
        Me.JUnitsRatio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JUnitsRatio.Caption = "واحد 2"
        Me.JUnitsRatio.FieldName = "UnitsRatio"
        Me.JUnitsRatio.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JUnitsRatio.Name = "JUnitsRatio"
        Me.JUnitsRatio.OptionsColumn.AllowEdit = False
        Me.JUnitsRatio.OptionsColumn.AllowFocus = False
        Me.JUnitsRatio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JUnitsRatio.OptionsColumn.FixedWidth = True
        Me.JUnitsRatio.OptionsColumn.TabStop = False
        Me.JUnitsRatio.Visible = True
        Me.JUnitsRatio.VisibleIndex = 4
        Me.JUnitsRatio.Width = 60
        '
        'JFee
        '
        Me.JFee.AppearanceCell.BackColor = System.Drawing.Color.Beige
        Me.JFee.AppearanceCell.Options.UseBackColor = True
        Me.JFee.AppearanceCell.Options.UseTextOptions = True
        Me.JFee.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JFee.AppearanceHeader.Options.UseTextOptions = True
        Me.JFee.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JFee.Caption = "فی"
        Me.JFee.DisplayFormat.FormatString = "n0"
        Me.JFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.JFee.FieldName = "Fee"
        Me.JFee.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JFee.Name = "JFee"
        Me.JFee.OptionsColumn.AllowEdit = False
        Me.JFee.OptionsColumn.AllowFocus = False
        Me.JFee.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JFee.OptionsColumn.FixedWidth = True
        Me.JFee.OptionsColumn.TabStop = False
        Me.JFee.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.JFee.Visible = True
        Me.JFee.VisibleIndex = 3
        Me.JFee.Width = 60
        '
        'JAmount
        '
        Me.JAmount.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JAmount.AppearanceCell.Options.UseFont = True
        Me.JAmount.AppearanceCell.Options.UseTextOptions = True
        Me.JAmount.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JAmount.AppearanceHeader.Options.UseTextOptions = True
        Me.JAmount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JAmount.Caption = "مقدار"
        Me.JAmount.FieldName = "Amount"
        Me.JAmount.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JAmount.Name = "JAmount"
        Me.JAmount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JAmount.OptionsColumn.FixedWidth = True
        Me.JAmount.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.JAmount.Visible = True
        Me.JAmount.VisibleIndex = 2
        Me.JAmount.Width = 70
        '
        'JCredit
        '
        Me.JCredit.AppearanceCell.Options.UseTextOptions = True
        Me.JCredit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JCredit.AppearanceHeader.Options.UseTextOptions = True
        Me.JCredit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JCredit.Caption = "فرجه"
        Me.JCredit.FieldName = "ItemDesc1"
        Me.JCredit.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.JCredit.Name = "JCredit"
        Me.JCredit.OptionsColumn.AllowEdit = False
        Me.JCredit.OptionsColumn.AllowFocus = False
        Me.JCredit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JCredit.OptionsColumn.TabStop = False
        Me.JCredit.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.JCredit.Visible = True
        Me.JCredit.VisibleIndex = 1
        Me.JCredit.Width = 117
        '
        'JStock
        '
        Me.JStock.AppearanceCell.Options.UseTextOptions = True
        Me.JStock.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JStock.AppearanceHeader.Options.UseTextOptions = True
        Me.JStock.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.JStock.Caption = "موجودی"
        Me.JStock.DisplayFormat.FormatString = "n0"
        Me.JStock.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.JStock.FieldName = "SecondAmount"
        Me.JStock.Name = "JStock"
        Me.JStock.OptionsColumn.AllowEdit = False
        Me.JStock.OptionsColumn.AllowFocus = False
        Me.JStock.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.JStock.OptionsColumn.FixedWidth = True
        Me.JStock.OptionsColumn.TabStop = False
        Me.JStock.Visible = True
        Me.JStock.VisibleIndex = 0
        '
        'JPrice
        '
        Me.JPrice.Caption = "Pricec"
        Me.JPrice.FieldName = "Price"
        Me.JPrice.Name = "JPrice"
        Me.JPrice.OptionsColumn.AllowEdit = False
        Me.JPrice.OptionsColumn.AllowFocus = False
        Me.JPrice.OptionsColumn.TabStop = False
        Me.JPrice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.JPrice.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        '
        'JDatecred
        '
        Me.JDatecred.Caption = "DatecredC"
        Me.JDatecred.FieldName = "Datecred"
        Me.JDatecred.Name = "JDatecred"
        Me.JDatecred.OptionsColumn.AllowEdit = False
        Me.JDatecred.OptionsColumn.AllowFocus = False
        Me.JDatecred.OptionsColumn.TabStop = False
        Me.JDatecred.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        '
        'JDatecredstr
        '
        Me.JDatecredstr.Caption = "DatecredstrC"
        Me.JDatecredstr.FieldName = "Datecredstr"
        Me.JDatecredstr.Name = "JDatecredstr"
        Me.JDatecredstr.OptionsColumn.AllowEdit = False
        Me.JDatecredstr.OptionsColumn.AllowFocus = False
        Me.JDatecredstr.OptionsColumn.TabStop = False
        Me.JDatecredstr.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        '
        'JMRed
        '
        Me.JMRed.Caption = "GridColumn1"
        Me.JMRed.FieldName = "ItemDesc2"
        Me.JMRed.Name = "JMRed"
        Me.JMRed.OptionsColumn.TabStop = False
        '
        'JMReds
        '
        Me.JMReds.Caption = "GridColumn1"
        Me.JMReds.FieldName = "ItemDesc5"
        Me.JMReds.Name = "JMReds"
        Me.JMReds.OptionsColumn.TabStop = False
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemCalcEdit2.ButtonsStyle = CType(5, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.RepositoryItemCalcEdit2.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.RepositoryItemCalcEdit2.HideSelection = False
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        Me.RepositoryItemCalcEdit2.NullText = "0"
        Me.RepositoryItemCalcEdit2.NullValuePrompt = "مقدار عددی وارد شود"
        Me.RepositoryItemCalcEdit2.Precision = 0
        Me.RepositoryItemCalcEdit2.ShowPopupShadow = False
        '
        'C1CommandDock1
        '
        Me.C1CommandDock1.AllowFloat = False
        Me.C1CommandDock1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1CommandDock1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.C1CommandDock1.Id = 1
        Me.C1CommandDock1.Location = New System.Drawing.Point(0, 0)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.Size = New System.Drawing.Size(855, 539)
        '
        'frmGRDBchildGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 702)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGRDBchildGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ثبت درخواست کالا"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.tlbmain.ResumeLayout(False)
        Me.tlbmain.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.Main.ResumeLayout(False)
        CType(Me.GridSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Javayez.ResumeLayout(False)
        CType(Me.GoodgridJavayez, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
