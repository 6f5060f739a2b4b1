Namespace RP
Partial Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecPay_new))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRowSave = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.CmdAquire = New System.Windows.Forms.Button()
        Me.CmdLoadExcel = New System.Windows.Forms.Button()
        Me.txtAst = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.tlbMain = New System.Windows.Forms.ToolStrip()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TlbExit = New System.Windows.Forms.ToolStripButton()
        Me.TlbPrev = New System.Windows.Forms.ToolStripButton()
        Me.Tlbchap = New System.Windows.Forms.ToolStripButton()
        Me.TlbDel = New System.Windows.Forms.ToolStripButton()
        Me.TlbModify = New System.Windows.Forms.ToolStripButton()
        Me.TlbLoad = New System.Windows.Forms.ToolStripButton()
        Me.TlbLoadFrom = New System.Windows.Forms.ToolStripButton()
        Me.TlbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.TlbChange = New System.Windows.Forms.ToolStripButton()
        Me.TlbGrpPrn = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.Text1 = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdFilter = New System.Windows.Forms.ToolStripButton()
        Me.CmdRmvFilter = New System.Windows.Forms.ToolStripButton()
        Me.TlbChapDoc = New System.Windows.Forms.ToolStripButton()
        Me.TlbChapCheq = New System.Windows.Forms.ToolStripButton()
        Me.Frame4 = New DevExpress.XtraEditors.GroupControl()
        Me.ChkCheqType = New System.Windows.Forms.CheckBox()
        Me.CmbCheqGrp = New C1.Win.C1Input.C1DropDownControl()
        Me.LblCheqGrp = New System.Windows.Forms.Label()
        Me.DeviceType = New System.Windows.Forms.ComboBox()
        Me.txtGrpRecNo = New System.Windows.Forms.TextBox()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.Desc2 = New System.Windows.Forms.TextBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.SerialNo = New System.Windows.Forms.TextBox()
        Me.TempDocNo = New System.Windows.Forms.TextBox()
        Me.Description = New System.Windows.Forms.TextBox()
        Me.ReceiveNo = New System.Windows.Forms.TextBox()
        Me.ReceiveDate = New System.Windows.Forms.MaskedTextBox()
        Me.DocReport = New AxCrystal.AxCrystalReport()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSerialNo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblRDate = New System.Windows.Forms.Label()
        Me.lblBackNo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ssfRecCheq = New DevExpress.XtraEditors.GroupControl()
        Me.CmbRPPerson = New System.Windows.Forms.ComboBox()
        Me.Branch = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Arz = New System.Windows.Forms.ComboBox()
        Me.BankName = New System.Windows.Forms.ComboBox()
        Me.status = New System.Windows.Forms.ComboBox()
        Me.RPPerson = New System.Windows.Forms.TextBox()
        Me.ArzUnitFee = New System.Windows.Forms.TextBox()
        Me.MaliatPrice = New C1.Win.C1Input.C1NumericEdit()
        Me.ntxtPrice = New C1.Win.C1Input.C1NumericEdit()
        Me.CheqNo = New System.Windows.Forms.TextBox()
        Me.Account = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.StrCheqDate = New System.Windows.Forms.MaskedTextBox()
        Me.DetailCode2 = New System.Windows.Forms.TextBox()
        Me.DetailDesc2 = New System.Windows.Forms.ComboBox()
        Me.lblRPPerson = New System.Windows.Forms.Label()
        Me.Detail2Colon = New System.Windows.Forms.Label()
        Me.lblDetail2 = New System.Windows.Forms.Label()
        Me.DateColon = New System.Windows.Forms.Label()
        Me.desc2Colon = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMaliat = New System.Windows.Forms.Label()
        Me.lblCheqPrice = New System.Windows.Forms.Label()
        Me.desc1Colon = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDesc2 = New System.Windows.Forms.Label()
        Me.lblDesc1 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Frame1 = New DevExpress.XtraEditors.GroupControl()
        Me.BranchItemDesc = New System.Windows.Forms.TextBox()
        Me.chkLBLBranchItem = New System.Windows.Forms.CheckBox()
        Me.BranchItem = New System.Windows.Forms.TextBox()
        Me.LBLBranchItem = New System.Windows.Forms.Label()
        Me.LblCreditDay = New System.Windows.Forms.Label()
        Me.CreditDays = New System.Windows.Forms.TextBox()
        Me.LblCreditDays = New System.Windows.Forms.Label()
        Me.RPDsc = New C1.Win.C1Input.C1DropDownControl()
        Me.RowDesc = New System.Windows.Forms.TextBox()
        Me.RowTax = New C1.Win.C1Input.C1NumericEdit()
        Me.RowPrice = New C1.Win.C1Input.C1NumericEdit()
        Me.txtBaseNo = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.txtBaseYear = New System.Windows.Forms.TextBox()
        Me.DetailCode1 = New System.Windows.Forms.TextBox()
        Me.DetailDesc1 = New System.Windows.Forms.TextBox()
        Me.txtRPID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDetail1 = New System.Windows.Forms.Label()
        Me.lblRPDsc = New System.Windows.Forms.Label()
        Me.lblBaseTitle = New System.Windows.Forms.Label()
        Me.ssfAction = New DevExpress.XtraEditors.GroupControl()
        Me.lblAst = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.adcRPTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcRecBankSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LbldiffTotalCreditdays = New System.Windows.Forms.Label()
        Me.txtdiffTotalcreditdays = New System.Windows.Forms.TextBox()
        Me.tlbMain.SuspendLayout()
        CType(Me.Frame4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me.CmbCheqGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssfRecCheq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssfRecCheq.SuspendLayout()
        CType(Me.MaliatPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ntxtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Account.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.RPDsc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RowTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RowPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBaseNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssfAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssfAction.SuspendLayout()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRPTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRecBankSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRowSave
        '
        Me.cmdRowSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdRowSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRowSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRowSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRowSave.Image = CType(resources.GetObject("cmdRowSave.Image"), System.Drawing.Image)
        Me.cmdRowSave.Location = New System.Drawing.Point(5, 84)
        Me.cmdRowSave.Name = "cmdRowSave"
        Me.cmdRowSave.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.cmdRowSave.Size = New System.Drawing.Size(49, 28)
        Me.cmdRowSave.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdRowSave, "تاييد")
        Me.cmdRowSave.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(19, 13)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.cmdSave.Size = New System.Drawing.Size(51, 34)
        Me.cmdSave.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت ")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(19, 53)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.cmdNew.Size = New System.Drawing.Size(51, 34)
        Me.cmdNew.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.cmdNew, "جديد")
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'CmdAquire
        '
        Me.CmdAquire.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdAquire.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAquire.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdAquire.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAquire.Image = CType(resources.GetObject("CmdAquire.Image"), System.Drawing.Image)
        Me.CmdAquire.Location = New System.Drawing.Point(19, 93)
        Me.CmdAquire.Name = "CmdAquire"
        Me.CmdAquire.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.CmdAquire.Size = New System.Drawing.Size(51, 34)
        Me.CmdAquire.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.CmdAquire, "اسکن")
        Me.CmdAquire.UseVisualStyleBackColor = False
        '
        'CmdLoadExcel
        '
        Me.CmdLoadExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdLoadExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLoadExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdLoadExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLoadExcel.Image = CType(resources.GetObject("CmdLoadExcel.Image"), System.Drawing.Image)
        Me.CmdLoadExcel.Location = New System.Drawing.Point(785, 524)
        Me.CmdLoadExcel.Name = "CmdLoadExcel"
        Me.CmdLoadExcel.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.CmdLoadExcel.Size = New System.Drawing.Size(30, 24)
        Me.CmdLoadExcel.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.CmdLoadExcel, "خواندن از فایل اکسل")
        Me.CmdLoadExcel.UseVisualStyleBackColor = False
        '
        'txtAst
        '
        Me.txtAst.AcceptsReturn = True
        Me.txtAst.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAst.Location = New System.Drawing.Point(273, 525)
        Me.txtAst.MaxLength = 0
        Me.txtAst.Name = "txtAst"
        Me.txtAst.ReadOnly = True
        Me.txtAst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAst.Size = New System.Drawing.Size(273, 21)
        Me.txtAst.TabIndex = 73
        Me.txtAst.Tag = ""
        '
        'txtTotal
        '
        Me.txtTotal.AcceptsReturn = True
        Me.txtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotal.Location = New System.Drawing.Point(94, 525)
        Me.txtTotal.MaxLength = 0
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotal.Size = New System.Drawing.Size(133, 21)
        Me.txtTotal.TabIndex = 71
        '
        'tlbMain
        '
        Me.tlbMain.BackColor = System.Drawing.Color.Tan
        Me.tlbMain.CanOverflow = False
        Me.tlbMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbMain.ImageList = Me.ImageList1
        Me.tlbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbExit, Me.TlbPrev, Me.Tlbchap, Me.TlbDel, Me.TlbModify, Me.TlbLoad, Me.TlbLoadFrom, Me.TlbSaveAs, Me.TlbChange, Me.TlbGrpPrn, Me.cmdLast, Me.cmdNext, Me.Text1, Me.cmdPrevious, Me.cmdFirst, Me.cmdFilter, Me.CmdRmvFilter, Me.TlbChapDoc, Me.TlbChapCheq})
        Me.tlbMain.Location = New System.Drawing.Point(0, 0)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.tlbMain.Size = New System.Drawing.Size(819, 29)
        Me.tlbMain.TabIndex = 39
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.Tag = "No"
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        '
        'TlbExit
        '
        Me.TlbExit.AutoSize = False
        Me.TlbExit.Image = CType(resources.GetObject("TlbExit.Image"), System.Drawing.Image)
        Me.TlbExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbExit.Name = "TlbExit"
        Me.TlbExit.Size = New System.Drawing.Size(30, 26)
        Me.TlbExit.ToolTipText = "خروج"
        '
        'TlbPrev
        '
        Me.TlbPrev.AutoSize = False
        Me.TlbPrev.Image = CType(resources.GetObject("TlbPrev.Image"), System.Drawing.Image)
        Me.TlbPrev.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbPrev.Name = "TlbPrev"
        Me.TlbPrev.Size = New System.Drawing.Size(30, 26)
        Me.TlbPrev.ToolTipText = "اطلاعات تکمیلی تفصیل"
        '
        'Tlbchap
        '
        Me.Tlbchap.AutoSize = False
        Me.Tlbchap.Enabled = False
        Me.Tlbchap.Image = CType(resources.GetObject("Tlbchap.Image"), System.Drawing.Image)
        Me.Tlbchap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tlbchap.Name = "Tlbchap"
        Me.Tlbchap.Size = New System.Drawing.Size(30, 26)
        Me.Tlbchap.ToolTipText = " چاپ : CTRL+ P"
        '
        'TlbDel
        '
        Me.TlbDel.AutoSize = False
        Me.TlbDel.Enabled = False
        Me.TlbDel.Image = CType(resources.GetObject("TlbDel.Image"), System.Drawing.Image)
        Me.TlbDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbDel.Name = "TlbDel"
        Me.TlbDel.Size = New System.Drawing.Size(30, 26)
        Me.TlbDel.ToolTipText = "حذف"
        '
        'TlbModify
        '
        Me.TlbModify.AutoSize = False
        Me.TlbModify.Enabled = False
        Me.TlbModify.Image = CType(resources.GetObject("TlbModify.Image"), System.Drawing.Image)
        Me.TlbModify.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbModify.Name = "TlbModify"
        Me.TlbModify.Size = New System.Drawing.Size(30, 26)
        Me.TlbModify.ToolTipText = "اصلاح"
        '
        'TlbLoad
        '
        Me.TlbLoad.AutoSize = False
        Me.TlbLoad.Image = CType(resources.GetObject("TlbLoad.Image"), System.Drawing.Image)
        Me.TlbLoad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbLoad.Name = "TlbLoad"
        Me.TlbLoad.Size = New System.Drawing.Size(30, 26)
        Me.TlbLoad.ToolTipText = "بازيابي"
        '
        'TlbLoadFrom
        '
        Me.TlbLoadFrom.AutoSize = False
        Me.TlbLoadFrom.Image = CType(resources.GetObject("TlbLoadFrom.Image"), System.Drawing.Image)
        Me.TlbLoadFrom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbLoadFrom.Name = "TlbLoadFrom"
        Me.TlbLoadFrom.Size = New System.Drawing.Size(30, 26)
        Me.TlbLoadFrom.Text = "بازيابي از"
        Me.TlbLoadFrom.Visible = False
        '
        'TlbSaveAs
        '
        Me.TlbSaveAs.AutoSize = False
        Me.TlbSaveAs.Enabled = False
        Me.TlbSaveAs.Image = CType(resources.GetObject("TlbSaveAs.Image"), System.Drawing.Image)
        Me.TlbSaveAs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSaveAs.Name = "TlbSaveAs"
        Me.TlbSaveAs.Size = New System.Drawing.Size(30, 26)
        Me.TlbSaveAs.ToolTipText = "ثبت مشابه"
        Me.TlbSaveAs.Visible = False
        '
        'TlbChange
        '
        Me.TlbChange.AutoSize = False
        Me.TlbChange.Enabled = False
        Me.TlbChange.Image = CType(resources.GetObject("TlbChange.Image"), System.Drawing.Image)
        Me.TlbChange.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbChange.Name = "TlbChange"
        Me.TlbChange.Size = New System.Drawing.Size(30, 26)
        Me.TlbChange.ToolTipText = "تبدیل وسیله"
        '
        'TlbGrpPrn
        '
        Me.TlbGrpPrn.AutoSize = False
        Me.TlbGrpPrn.Enabled = False
        Me.TlbGrpPrn.Image = CType(resources.GetObject("TlbGrpPrn.Image"), System.Drawing.Image)
        Me.TlbGrpPrn.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbGrpPrn.Name = "TlbGrpPrn"
        Me.TlbGrpPrn.Size = New System.Drawing.Size(30, 26)
        Me.TlbGrpPrn.ToolTipText = "دستور دریافت  و پرداخت"
        '
        'cmdLast
        '
        Me.cmdLast.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(23, 26)
        Me.cmdLast.Text = "آخرین"
        '
        'cmdNext
        '
        Me.cmdNext.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 26)
        Me.cmdNext.Text = "بعدی"
        '
        'Text1
        '
        Me.Text1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Text1.Enabled = False
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text1.Size = New System.Drawing.Size(100, 29)
        Me.Text1.Text = "حركت روي اسناد"
        Me.Text1.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(23, 26)
        Me.cmdPrevious.Text = "قبلی"
        '
        'cmdFirst
        '
        Me.cmdFirst.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(23, 26)
        Me.cmdFirst.Text = "اولین"
        '
        'cmdFilter
        '
        Me.cmdFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFilter.Image = CType(resources.GetObject("cmdFilter.Image"), System.Drawing.Image)
        Me.cmdFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.Size = New System.Drawing.Size(23, 26)
        Me.cmdFilter.Text = "فیلتر"
        '
        'CmdRmvFilter
        '
        Me.CmdRmvFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CmdRmvFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdRmvFilter.Image = CType(resources.GetObject("CmdRmvFilter.Image"), System.Drawing.Image)
        Me.CmdRmvFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdRmvFilter.Name = "CmdRmvFilter"
        Me.CmdRmvFilter.Size = New System.Drawing.Size(23, 26)
        Me.CmdRmvFilter.Text = "رفع فیلتر"
        '
        'TlbChapDoc
        '
        Me.TlbChapDoc.AutoSize = False
        Me.TlbChapDoc.Enabled = False
        Me.TlbChapDoc.Image = CType(resources.GetObject("TlbChapDoc.Image"), System.Drawing.Image)
        Me.TlbChapDoc.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbChapDoc.Name = "TlbChapDoc"
        Me.TlbChapDoc.Size = New System.Drawing.Size(30, 26)
        Me.TlbChapDoc.ToolTipText = "چاپ سند حسابداری"
        '
        'TlbChapCheq
        '
        Me.TlbChapCheq.AutoSize = False
        Me.TlbChapCheq.Enabled = False
        Me.TlbChapCheq.Image = CType(resources.GetObject("TlbChapCheq.Image"), System.Drawing.Image)
        Me.TlbChapCheq.Name = "TlbChapCheq"
        Me.TlbChapCheq.Size = New System.Drawing.Size(30, 26)
        Me.TlbChapCheq.ToolTipText = "چاپ چک"
        '
        'Frame4
        '
        Me.Frame4.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Appearance.Options.UseBackColor = True
        Me.Frame4.Appearance.Options.UseForeColor = True
        Me.Frame4.AutoSize = True
        Me.Frame4.Controls.Add(Me.ChkCheqType)
        Me.Frame4.Controls.Add(Me.CmbCheqGrp)
        Me.Frame4.Controls.Add(Me.LblCheqGrp)
        Me.Frame4.Controls.Add(Me.DeviceType)
        Me.Frame4.Controls.Add(Me.txtGrpRecNo)
        Me.Frame4.Controls.Add(Me.FinancYear)
        Me.Frame4.Controls.Add(Me.Desc2)
        Me.Frame4.Controls.Add(Me.Report1)
        Me.Frame4.Controls.Add(Me.SerialNo)
        Me.Frame4.Controls.Add(Me.TempDocNo)
        Me.Frame4.Controls.Add(Me.Description)
        Me.Frame4.Controls.Add(Me.ReceiveNo)
        Me.Frame4.Controls.Add(Me.ReceiveDate)
        Me.Frame4.Controls.Add(Me.DocReport)
        Me.Frame4.Controls.Add(Me.Label13)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.lblSerialNo)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Controls.Add(Me.lblRDate)
        Me.Frame4.Controls.Add(Me.lblBackNo)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Location = New System.Drawing.Point(0, 27)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Frame4.ShowCaption = False
        Me.Frame4.Size = New System.Drawing.Size(819, 82)
        Me.Frame4.TabIndex = 0
        Me.Frame4.UseDisabledStatePainter = False
        '
        'ChkCheqType
        '
        Me.ChkCheqType.AutoSize = True
        Me.ChkCheqType.Location = New System.Drawing.Point(187, 8)
        Me.ChkCheqType.Name = "ChkCheqType"
        Me.ChkCheqType.Size = New System.Drawing.Size(76, 17)
        Me.ChkCheqType.TabIndex = 85
        Me.ChkCheqType.Text = "الکترونیکی"
        Me.ChkCheqType.UseVisualStyleBackColor = True
        '
        'CmbCheqGrp
        '
        Me.CmbCheqGrp.BackColor = System.Drawing.Color.Ivory
        Me.CmbCheqGrp.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmbCheqGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmbCheqGrp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CmbCheqGrp.DisableOnNoData = False
        Me.CmbCheqGrp.DropDownFormAlign = CType(1, C1.Win.C1Input.DropDownFormAlignmentEnum)
        Me.CmbCheqGrp.EmptyAsNull = True
        Me.CmbCheqGrp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbCheqGrp.FormatType = CType(1, C1.Win.C1Input.FormatTypeEnum)
        Me.CmbCheqGrp.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.CmbCheqGrp.InterceptArrowKeys = False
        Me.CmbCheqGrp.Location = New System.Drawing.Point(7, 53)
        Me.CmbCheqGrp.Name = "CmbCheqGrp"
        Me.CmbCheqGrp.NumericInput = False
        Me.CmbCheqGrp.Size = New System.Drawing.Size(234, 19)
        Me.CmbCheqGrp.TabIndex = 9
        Me.CmbCheqGrp.Tag = Nothing
        Me.CmbCheqGrp.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        Me.CmbCheqGrp.VisibleButtons = CType(4, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'LblCheqGrp
        '
        Me.LblCheqGrp.AutoSize = True
        Me.LblCheqGrp.BackColor = System.Drawing.Color.Transparent
        Me.LblCheqGrp.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCheqGrp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCheqGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCheqGrp.Location = New System.Drawing.Point(243, 56)
        Me.LblCheqGrp.Name = "LblCheqGrp"
        Me.LblCheqGrp.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.LblCheqGrp.Size = New System.Drawing.Size(58, 13)
        Me.LblCheqGrp.TabIndex = 84
        Me.LblCheqGrp.Text = ":دسته چک"
        '
        'DeviceType
        '
        Me.DeviceType.BackColor = System.Drawing.Color.Ivory
        Me.DeviceType.DisplayMember = "DevName"
        Me.DeviceType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeviceType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DeviceType.Location = New System.Drawing.Point(611, 29)
        Me.DeviceType.Name = "DeviceType"
        Me.DeviceType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DeviceType.Size = New System.Drawing.Size(134, 21)
        Me.DeviceType.TabIndex = 5
        Me.DeviceType.ValueMember = "DevID"
        '
        'txtGrpRecNo
        '
        Me.txtGrpRecNo.AcceptsReturn = True
        Me.txtGrpRecNo.BackColor = System.Drawing.Color.Ivory
        Me.txtGrpRecNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrpRecNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGrpRecNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGrpRecNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGrpRecNo.Location = New System.Drawing.Point(7, 6)
        Me.txtGrpRecNo.MaxLength = 15
        Me.txtGrpRecNo.Name = "txtGrpRecNo"
        Me.txtGrpRecNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGrpRecNo.Size = New System.Drawing.Size(102, 20)
        Me.txtGrpRecNo.TabIndex = 4
        Me.txtGrpRecNo.TabStop = False
        Me.txtGrpRecNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.Color.Ivory
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(611, 6)
        Me.FinancYear.MaxLength = 5
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.ReadOnly = True
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.FinancYear.Size = New System.Drawing.Size(38, 21)
        Me.FinancYear.TabIndex = 1
        Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Desc2
        '
        Me.Desc2.AcceptsReturn = True
        Me.Desc2.BackColor = System.Drawing.Color.Ivory
        Me.Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Desc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Desc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Desc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Desc2.Location = New System.Drawing.Point(180, 29)
        Me.Desc2.MaxLength = 100
        Me.Desc2.Name = "Desc2"
        Me.Desc2.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Desc2.Size = New System.Drawing.Size(366, 21)
        Me.Desc2.TabIndex = 6
        Me.Desc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(347, 9)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 80
        '
        'SerialNo
        '
        Me.SerialNo.AcceptsReturn = True
        Me.SerialNo.BackColor = System.Drawing.Color.Ivory
        Me.SerialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SerialNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SerialNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SerialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SerialNo.Location = New System.Drawing.Point(7, 29)
        Me.SerialNo.MaxLength = 20
        Me.SerialNo.Name = "SerialNo"
        Me.SerialNo.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.SerialNo.Size = New System.Drawing.Size(102, 21)
        Me.SerialNo.TabIndex = 7
        Me.SerialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TempDocNo
        '
        Me.TempDocNo.AcceptsReturn = True
        Me.TempDocNo.BackColor = System.Drawing.Color.Ivory
        Me.TempDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TempDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TempDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TempDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TempDocNo.Location = New System.Drawing.Point(289, 6)
        Me.TempDocNo.MaxLength = 6
        Me.TempDocNo.Name = "TempDocNo"
        Me.TempDocNo.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.TempDocNo.Size = New System.Drawing.Size(86, 21)
        Me.TempDocNo.TabIndex = 3
        Me.TempDocNo.TabStop = False
        Me.TempDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Description
        '
        Me.Description.AcceptsReturn = True
        Me.Description.BackColor = System.Drawing.Color.Ivory
        Me.Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Description.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Description.Location = New System.Drawing.Point(310, 53)
        Me.Description.MaxLength = 250
        Me.Description.Name = "Description"
        Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Description.Size = New System.Drawing.Size(435, 21)
        Me.Description.TabIndex = 8
        Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReceiveNo
        '
        Me.ReceiveNo.AcceptsReturn = True
        Me.ReceiveNo.BackColor = System.Drawing.Color.Ivory
        Me.ReceiveNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReceiveNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ReceiveNo.Enabled = False
        Me.ReceiveNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ReceiveNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ReceiveNo.Location = New System.Drawing.Point(653, 6)
        Me.ReceiveNo.MaxLength = 6
        Me.ReceiveNo.Name = "ReceiveNo"
        Me.ReceiveNo.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.ReceiveNo.Size = New System.Drawing.Size(92, 21)
        Me.ReceiveNo.TabIndex = 0
        '
        'ReceiveDate
        '
        Me.ReceiveDate.AllowPromptAsInput = False
        Me.ReceiveDate.BackColor = System.Drawing.Color.Ivory
        Me.ReceiveDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReceiveDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ReceiveDate.Location = New System.Drawing.Point(466, 7)
        Me.ReceiveDate.Mask = "####/##/##"
        Me.ReceiveDate.Name = "ReceiveDate"
        Me.ReceiveDate.Size = New System.Drawing.Size(90, 21)
        Me.ReceiveDate.TabIndex = 2
        Me.ReceiveDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'DocReport
        '
        Me.DocReport.Enabled = True
        Me.DocReport.Location = New System.Drawing.Point(304, 0)
        Me.DocReport.Name = "DocReport"
        Me.DocReport.OcxState = CType(resources.GetObject("DocReport.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DocReport.Size = New System.Drawing.Size(28, 28)
        Me.DocReport.TabIndex = 81
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(109, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "سریال:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(752, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = " نوع سند :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(549, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = ": توضيحات"
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSerialNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSerialNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerialNo.Location = New System.Drawing.Point(110, 32)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSerialNo.Size = New System.Drawing.Size(59, 13)
        Me.lblSerialNo.TabIndex = 46
        Me.lblSerialNo.Text = ":ش.صیادی"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(381, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "شماره سند :"
        '
        'lblRDate
        '
        Me.lblRDate.AutoSize = True
        Me.lblRDate.BackColor = System.Drawing.Color.Transparent
        Me.lblRDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRDate.Location = New System.Drawing.Point(562, 8)
        Me.lblRDate.Name = "lblRDate"
        Me.lblRDate.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblRDate.Size = New System.Drawing.Size(37, 14)
        Me.lblRDate.TabIndex = 62
        Me.lblRDate.Text = ": تاريخ"
        '
        'lblBackNo
        '
        Me.lblBackNo.AutoSize = True
        Me.lblBackNo.BackColor = System.Drawing.Color.Transparent
        Me.lblBackNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBackNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBackNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBackNo.Location = New System.Drawing.Point(752, 9)
        Me.lblBackNo.Name = "lblBackNo"
        Me.lblBackNo.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblBackNo.Size = New System.Drawing.Size(44, 13)
        Me.lblBackNo.TabIndex = 61
        Me.lblBackNo.Text = ": شماره"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(752, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "شرح سند: "
        '
        'ssfRecCheq
        '
        Me.ssfRecCheq.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.ssfRecCheq.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssfRecCheq.Appearance.Options.UseBackColor = True
        Me.ssfRecCheq.Appearance.Options.UseForeColor = True
        Me.ssfRecCheq.AutoSize = True
        Me.ssfRecCheq.Controls.Add(Me.CmbRPPerson)
        Me.ssfRecCheq.Controls.Add(Me.Branch)
        Me.ssfRecCheq.Controls.Add(Me.Label14)
        Me.ssfRecCheq.Controls.Add(Me.Arz)
        Me.ssfRecCheq.Controls.Add(Me.BankName)
        Me.ssfRecCheq.Controls.Add(Me.status)
        Me.ssfRecCheq.Controls.Add(Me.RPPerson)
        Me.ssfRecCheq.Controls.Add(Me.ArzUnitFee)
        Me.ssfRecCheq.Controls.Add(Me.MaliatPrice)
        Me.ssfRecCheq.Controls.Add(Me.ntxtPrice)
        Me.ssfRecCheq.Controls.Add(Me.CheqNo)
        Me.ssfRecCheq.Controls.Add(Me.Account)
        Me.ssfRecCheq.Controls.Add(Me.StrCheqDate)
        Me.ssfRecCheq.Controls.Add(Me.DetailCode2)
        Me.ssfRecCheq.Controls.Add(Me.DetailDesc2)
        Me.ssfRecCheq.Controls.Add(Me.lblRPPerson)
        Me.ssfRecCheq.Controls.Add(Me.Detail2Colon)
        Me.ssfRecCheq.Controls.Add(Me.lblDetail2)
        Me.ssfRecCheq.Controls.Add(Me.DateColon)
        Me.ssfRecCheq.Controls.Add(Me.desc2Colon)
        Me.ssfRecCheq.Controls.Add(Me.Label9)
        Me.ssfRecCheq.Controls.Add(Me.Label6)
        Me.ssfRecCheq.Controls.Add(Me.Label2)
        Me.ssfRecCheq.Controls.Add(Me.lblMaliat)
        Me.ssfRecCheq.Controls.Add(Me.lblCheqPrice)
        Me.ssfRecCheq.Controls.Add(Me.desc1Colon)
        Me.ssfRecCheq.Controls.Add(Me.Label8)
        Me.ssfRecCheq.Controls.Add(Me.lblDesc2)
        Me.ssfRecCheq.Controls.Add(Me.lblDesc1)
        Me.ssfRecCheq.Controls.Add(Me.lblDate)
        Me.ssfRecCheq.Location = New System.Drawing.Point(0, 115)
        Me.ssfRecCheq.Name = "ssfRecCheq"
        Me.ssfRecCheq.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ssfRecCheq.Size = New System.Drawing.Size(819, 153)
        Me.ssfRecCheq.TabIndex = 1
        Me.ssfRecCheq.Text = " مشخصات وسيله(دريافت/پرداخت)"
        Me.ssfRecCheq.UseDisabledStatePainter = False
        '
        'CmbRPPerson
        '
        Me.CmbRPPerson.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbRPPerson.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbRPPerson.BackColor = System.Drawing.Color.Ivory
        Me.CmbRPPerson.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CmbRPPerson.DisplayMember = "DetailAccDesc"
        Me.CmbRPPerson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbRPPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbRPPerson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmbRPPerson.Location = New System.Drawing.Point(148, 48)
        Me.CmbRPPerson.Name = "CmbRPPerson"
        Me.CmbRPPerson.Size = New System.Drawing.Size(174, 21)
        Me.CmbRPPerson.TabIndex = 5
        Me.CmbRPPerson.Tag = "2"
        Me.CmbRPPerson.ValueMember = "DetailAccCode"
        '
        'Branch
        '
        Me.Branch.BackColor = System.Drawing.Color.Ivory
        Me.Branch.DisplayMember = "InvName"
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Branch.FormattingEnabled = True
        Me.Branch.Location = New System.Drawing.Point(31, 122)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(174, 22)
        Me.Branch.TabIndex = 12
        Me.Branch.Tag = "5"
        Me.Branch.ValueMember = "DetailCode"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(209, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 75
        Me.Label14.Tag = "5"
        Me.Label14.Text = ":مرکز"
        '
        'Arz
        '
        Me.Arz.BackColor = System.Drawing.Color.Ivory
        Me.Arz.DisplayMember = "AName"
        Me.Arz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Arz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Arz.Location = New System.Drawing.Point(653, 95)
        Me.Arz.Name = "Arz"
        Me.Arz.Size = New System.Drawing.Size(92, 21)
        Me.Arz.TabIndex = 8
        Me.Arz.Tag = "4"
        Me.Arz.ValueMember = "ACode"
        '
        'BankName
        '
        Me.BankName.BackColor = System.Drawing.Color.Ivory
        Me.BankName.DisplayMember = "BankName"
        Me.BankName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BankName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BankName.Location = New System.Drawing.Point(428, 47)
        Me.BankName.Name = "BankName"
        Me.BankName.Size = New System.Drawing.Size(317, 21)
        Me.BankName.TabIndex = 4
        Me.BankName.Tag = "2"
        Me.BankName.ValueMember = "BankName"
        '
        'status
        '
        Me.status.BackColor = System.Drawing.Color.Ivory
        Me.status.DisplayMember = "StatusName"
        Me.status.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.status.Location = New System.Drawing.Point(428, 23)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(141, 21)
        Me.status.TabIndex = 1
        Me.status.TabStop = False
        Me.status.Tag = "1"
        Me.status.ValueMember = "StatusCode"
        '
        'RPPerson
        '
        Me.RPPerson.BackColor = System.Drawing.Color.Ivory
        Me.RPPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RPPerson.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RPPerson.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.RPPerson.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RPPerson.Location = New System.Drawing.Point(5, 49)
        Me.RPPerson.MaxLength = 50
        Me.RPPerson.Name = "RPPerson"
        Me.RPPerson.Size = New System.Drawing.Size(141, 20)
        Me.RPPerson.TabIndex = 76
        Me.RPPerson.TabStop = False
        Me.RPPerson.Tag = "2"
        '
        'ArzUnitFee
        '
        Me.ArzUnitFee.AcceptsReturn = True
        Me.ArzUnitFee.BackColor = System.Drawing.Color.Ivory
        Me.ArzUnitFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArzUnitFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArzUnitFee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ArzUnitFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArzUnitFee.Location = New System.Drawing.Point(31, 95)
        Me.ArzUnitFee.MaxLength = 10
        Me.ArzUnitFee.Name = "ArzUnitFee"
        Me.ArzUnitFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArzUnitFee.Size = New System.Drawing.Size(174, 22)
        Me.ArzUnitFee.TabIndex = 9
        Me.ArzUnitFee.Tag = "4"
        '
        'MaliatPrice
        '
        Me.MaliatPrice.BackColor = System.Drawing.Color.Ivory
        Me.MaliatPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaliatPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaliatPrice.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.MaliatPrice.DisplayFormat.CustomFormat = "###,###,###,###"
        Me.MaliatPrice.DisplayFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.MaliatPrice.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.MaliatPrice.EditFormat.CustomFormat = "###,###,###,###"
        Me.MaliatPrice.EditFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.MaliatPrice.EditFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.MaliatPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaliatPrice.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.MaliatPrice.Location = New System.Drawing.Point(304, 122)
        Me.MaliatPrice.MaxLength = 15
        Me.MaliatPrice.Name = "MaliatPrice"
        Me.MaliatPrice.Size = New System.Drawing.Size(174, 20)
        Me.MaliatPrice.TabIndex = 11
        Me.MaliatPrice.Tag = "5"
        Me.MaliatPrice.Value = CType(0, Decimal)
        Me.MaliatPrice.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'ntxtPrice
        '
        Me.ntxtPrice.BackColor = System.Drawing.Color.Ivory
        Me.ntxtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ntxtPrice.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ntxtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ntxtPrice.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.ntxtPrice.DisplayFormat.CustomFormat = "###,###,###,###,###"
        Me.ntxtPrice.DisplayFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.ntxtPrice.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ntxtPrice.EditFormat.CustomFormat = "###,###,###,###,###"
        Me.ntxtPrice.EditFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.ntxtPrice.EditFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ntxtPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ntxtPrice.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ntxtPrice.Location = New System.Drawing.Point(573, 120)
        Me.ntxtPrice.MaxLength = 16
        Me.ntxtPrice.Name = "ntxtPrice"
        Me.ntxtPrice.Size = New System.Drawing.Size(173, 20)
        Me.ntxtPrice.TabIndex = 10
        Me.ntxtPrice.Tag = "5"
        Me.ntxtPrice.Value = CType(0, Decimal)
        Me.ntxtPrice.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'CheqNo
        '
        Me.CheqNo.BackColor = System.Drawing.Color.Ivory
        Me.CheqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheqNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CheqNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheqNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CheqNo.Location = New System.Drawing.Point(572, 23)
        Me.CheqNo.MaxLength = 19
        Me.CheqNo.Name = "CheqNo"
        Me.CheqNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheqNo.Size = New System.Drawing.Size(173, 22)
        Me.CheqNo.TabIndex = 0
        Me.CheqNo.Tag = "1"
        '
        'Account
        '
        Me.Account.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Account.Location = New System.Drawing.Point(148, 24)
        Me.Account.Name = "Account"
        Me.Account.Properties.Appearance.BackColor = System.Drawing.Color.Ivory
        Me.Account.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Account.Properties.Appearance.Options.UseBackColor = True
        Me.Account.Properties.Appearance.Options.UseFont = True
        Me.Account.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Account.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2)
        Me.Account.Properties.MaxLength = 20
        Me.Account.Properties.NullValuePromptShowForEmptyValue = True
        Me.Account.Properties.PopupBorderStyle = CType(2, DevExpress.XtraEditors.Controls.PopupBorderStyles)
        Me.Account.Properties.PopupWidthMode = CType(2, DevExpress.XtraEditors.PopupWidthMode)
        Me.Account.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Account.Properties.ValidateOnEnterKey = True
        Me.Account.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Account.Size = New System.Drawing.Size(174, 20)
        Me.Account.TabIndex = 2
        Me.Account.Tag = "1"
        '
        'StrCheqDate
        '
        Me.StrCheqDate.AllowPromptAsInput = False
        Me.StrCheqDate.BackColor = System.Drawing.Color.Ivory
        Me.StrCheqDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrCheqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StrCheqDate.Location = New System.Drawing.Point(7, 24)
        Me.StrCheqDate.Mask = "####/##/##"
        Me.StrCheqDate.Name = "StrCheqDate"
        Me.StrCheqDate.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.StrCheqDate.Size = New System.Drawing.Size(66, 21)
        Me.StrCheqDate.TabIndex = 3
        Me.StrCheqDate.Tag = "1"
        Me.StrCheqDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'DetailCode2
        '
        Me.DetailCode2.AcceptsReturn = True
        Me.DetailCode2.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailCode2.Location = New System.Drawing.Point(653, 70)
        Me.DetailCode2.MaxLength = 15
        Me.DetailCode2.Name = "DetailCode2"
        Me.DetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.DetailCode2.Size = New System.Drawing.Size(92, 22)
        Me.DetailCode2.TabIndex = 6
        Me.DetailCode2.Tag = "3"
        '
        'DetailDesc2
        '
        Me.DetailDesc2.BackColor = System.Drawing.Color.Ivory
        Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc2.DisplayMember = "DetailAccDesc"
        Me.DetailDesc2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DetailDesc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DetailDesc2.Location = New System.Drawing.Point(428, 71)
        Me.DetailDesc2.Name = "DetailDesc2"
        Me.DetailDesc2.Size = New System.Drawing.Size(221, 21)
        Me.DetailDesc2.TabIndex = 7
        Me.DetailDesc2.Tag = "3"
        Me.DetailDesc2.ValueMember = "DetailAccCode"
        '
        'lblRPPerson
        '
        Me.lblRPPerson.AutoSize = True
        Me.lblRPPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblRPPerson.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRPPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRPPerson.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRPPerson.Location = New System.Drawing.Point(333, 52)
        Me.lblRPPerson.Name = "lblRPPerson"
        Me.lblRPPerson.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRPPerson.Size = New System.Drawing.Size(71, 13)
        Me.lblRPPerson.TabIndex = 67
        Me.lblRPPerson.Tag = "2"
        Me.lblRPPerson.Text = "تحويل گيرنده :"
        '
        'Detail2Colon
        '
        Me.Detail2Colon.AutoSize = True
        Me.Detail2Colon.BackColor = System.Drawing.Color.Transparent
        Me.Detail2Colon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Detail2Colon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Detail2Colon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Detail2Colon.Location = New System.Drawing.Point(751, 75)
        Me.Detail2Colon.Name = "Detail2Colon"
        Me.Detail2Colon.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Detail2Colon.Size = New System.Drawing.Size(11, 13)
        Me.Detail2Colon.TabIndex = 64
        Me.Detail2Colon.Tag = "3"
        Me.Detail2Colon.Text = ":"
        '
        'lblDetail2
        '
        Me.lblDetail2.AutoSize = True
        Me.lblDetail2.BackColor = System.Drawing.Color.Transparent
        Me.lblDetail2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetail2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDetail2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetail2.Location = New System.Drawing.Point(760, 75)
        Me.lblDetail2.Name = "lblDetail2"
        Me.lblDetail2.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblDetail2.Size = New System.Drawing.Size(46, 13)
        Me.lblDetail2.TabIndex = 63
        Me.lblDetail2.Tag = "3"
        Me.lblDetail2.Text = "تفصيل 2"
        '
        'DateColon
        '
        Me.DateColon.AutoSize = True
        Me.DateColon.BackColor = System.Drawing.Color.Transparent
        Me.DateColon.Cursor = System.Windows.Forms.Cursors.Default
        Me.DateColon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DateColon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DateColon.Location = New System.Drawing.Point(75, 27)
        Me.DateColon.Name = "DateColon"
        Me.DateColon.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.DateColon.Size = New System.Drawing.Size(11, 13)
        Me.DateColon.TabIndex = 74
        Me.DateColon.Tag = "1"
        Me.DateColon.Text = ":"
        '
        'desc2Colon
        '
        Me.desc2Colon.AutoSize = True
        Me.desc2Colon.BackColor = System.Drawing.Color.Transparent
        Me.desc2Colon.Cursor = System.Windows.Forms.Cursors.Default
        Me.desc2Colon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.desc2Colon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.desc2Colon.Location = New System.Drawing.Point(333, 27)
        Me.desc2Colon.Name = "desc2Colon"
        Me.desc2Colon.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.desc2Colon.Size = New System.Drawing.Size(11, 13)
        Me.desc2Colon.TabIndex = 70
        Me.desc2Colon.Tag = "1"
        Me.desc2Colon.Text = ":"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(-1, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Tag = "4"
        Me.Label9.Text = "(ريال)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(210, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Tag = "4"
        Me.Label6.Text = ": نرخ برابري ارز "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(751, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Tag = "4"
        Me.Label2.Text = ": نوع ارز"
        '
        'lblMaliat
        '
        Me.lblMaliat.AutoSize = True
        Me.lblMaliat.BackColor = System.Drawing.Color.Transparent
        Me.lblMaliat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaliat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMaliat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaliat.Location = New System.Drawing.Point(488, 125)
        Me.lblMaliat.Name = "lblMaliat"
        Me.lblMaliat.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblMaliat.Size = New System.Drawing.Size(68, 13)
        Me.lblMaliat.TabIndex = 54
        Me.lblMaliat.Tag = "5"
        Me.lblMaliat.Text = ": مبلغ ماليات "
        '
        'lblCheqPrice
        '
        Me.lblCheqPrice.AutoSize = True
        Me.lblCheqPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblCheqPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCheqPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCheqPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCheqPrice.Location = New System.Drawing.Point(752, 125)
        Me.lblCheqPrice.Name = "lblCheqPrice"
        Me.lblCheqPrice.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblCheqPrice.Size = New System.Drawing.Size(40, 13)
        Me.lblCheqPrice.TabIndex = 53
        Me.lblCheqPrice.Tag = "5"
        Me.lblCheqPrice.Text = ":  مبلغ "
        '
        'desc1Colon
        '
        Me.desc1Colon.AutoSize = True
        Me.desc1Colon.BackColor = System.Drawing.Color.Transparent
        Me.desc1Colon.Cursor = System.Windows.Forms.Cursors.Default
        Me.desc1Colon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.desc1Colon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.desc1Colon.Location = New System.Drawing.Point(751, 27)
        Me.desc1Colon.Name = "desc1Colon"
        Me.desc1Colon.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.desc1Colon.Size = New System.Drawing.Size(11, 13)
        Me.desc1Colon.TabIndex = 44
        Me.desc1Colon.Tag = "1"
        Me.desc1Colon.Text = ":"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(752, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 43
        Me.Label8.Tag = "2"
        Me.Label8.Text = ": بانك"
        '
        'lblDesc2
        '
        Me.lblDesc2.AutoSize = True
        Me.lblDesc2.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDesc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDesc2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDesc2.Location = New System.Drawing.Point(344, 27)
        Me.lblDesc2.Name = "lblDesc2"
        Me.lblDesc2.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblDesc2.Size = New System.Drawing.Size(31, 13)
        Me.lblDesc2.TabIndex = 42
        Me.lblDesc2.Tag = "1"
        Me.lblDesc2.Text = "جاري"
        '
        'lblDesc1
        '
        Me.lblDesc1.AutoSize = True
        Me.lblDesc1.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDesc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDesc1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDesc1.Location = New System.Drawing.Point(758, 28)
        Me.lblDesc1.Name = "lblDesc1"
        Me.lblDesc1.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblDesc1.Size = New System.Drawing.Size(56, 13)
        Me.lblDesc1.TabIndex = 41
        Me.lblDesc1.Tag = "1"
        Me.lblDesc1.Text = "شماره چك"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(82, 27)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblDate.Size = New System.Drawing.Size(47, 13)
        Me.lblDate.TabIndex = 40
        Me.lblDate.Tag = "1"
        Me.lblDate.Text = "تاريخ چك"
        '
        'Frame1
        '
        Me.Frame1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame1.Appearance.Options.UseBackColor = True
        Me.Frame1.Appearance.Options.UseForeColor = True
        Me.Frame1.AutoSize = True
        Me.Frame1.Controls.Add(Me.BranchItemDesc)
        Me.Frame1.Controls.Add(Me.chkLBLBranchItem)
        Me.Frame1.Controls.Add(Me.BranchItem)
        Me.Frame1.Controls.Add(Me.LBLBranchItem)
        Me.Frame1.Controls.Add(Me.LblCreditDay)
        Me.Frame1.Controls.Add(Me.CreditDays)
        Me.Frame1.Controls.Add(Me.LblCreditDays)
        Me.Frame1.Controls.Add(Me.RPDsc)
        Me.Frame1.Controls.Add(Me.cmdRowSave)
        Me.Frame1.Controls.Add(Me.RowDesc)
        Me.Frame1.Controls.Add(Me.RowTax)
        Me.Frame1.Controls.Add(Me.RowPrice)
        Me.Frame1.Controls.Add(Me.txtBaseNo)
        Me.Frame1.Controls.Add(Me.txtBaseYear)
        Me.Frame1.Controls.Add(Me.DetailCode1)
        Me.Frame1.Controls.Add(Me.DetailDesc1)
        Me.Frame1.Controls.Add(Me.txtRPID)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.lblDetail1)
        Me.Frame1.Controls.Add(Me.lblRPDsc)
        Me.Frame1.Controls.Add(Me.lblBaseTitle)
        Me.Frame1.Location = New System.Drawing.Point(0, 261)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(819, 117)
        Me.Frame1.TabIndex = 2
        Me.Frame1.Text = "اقلام"
        '
        'BranchItemDesc
        '
        Me.BranchItemDesc.BackColor = System.Drawing.Color.Ivory
        Me.BranchItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BranchItemDesc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BranchItemDesc.ForeColor = System.Drawing.Color.Teal
        Me.BranchItemDesc.Location = New System.Drawing.Point(66, 90)
        Me.BranchItemDesc.Name = "BranchItemDesc"
        Me.BranchItemDesc.ReadOnly = True
        Me.BranchItemDesc.Size = New System.Drawing.Size(168, 18)
        Me.BranchItemDesc.TabIndex = 12
        Me.BranchItemDesc.Tag = "5"
        '
        'chkLBLBranchItem
        '
        Me.chkLBLBranchItem.AutoSize = True
        Me.chkLBLBranchItem.Checked = True
        Me.chkLBLBranchItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLBLBranchItem.ForeColor = System.Drawing.Color.Black
        Me.chkLBLBranchItem.Location = New System.Drawing.Point(317, 92)
        Me.chkLBLBranchItem.Name = "chkLBLBranchItem"
        Me.chkLBLBranchItem.Size = New System.Drawing.Size(15, 14)
        Me.chkLBLBranchItem.TabIndex = 10
        Me.chkLBLBranchItem.UseVisualStyleBackColor = True
        '
        'BranchItem
        '
        Me.BranchItem.BackColor = System.Drawing.Color.Ivory
        Me.BranchItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BranchItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BranchItem.Location = New System.Drawing.Point(234, 88)
        Me.BranchItem.MaxLength = 8
        Me.BranchItem.Name = "BranchItem"
        Me.BranchItem.Size = New System.Drawing.Size(52, 20)
        Me.BranchItem.TabIndex = 11
        Me.BranchItem.Tag = "5"
        '
        'LBLBranchItem
        '
        Me.LBLBranchItem.AutoSize = True
        Me.LBLBranchItem.BackColor = System.Drawing.Color.Transparent
        Me.LBLBranchItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBLBranchItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBLBranchItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBLBranchItem.Location = New System.Drawing.Point(286, 91)
        Me.LBLBranchItem.Name = "LBLBranchItem"
        Me.LBLBranchItem.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.LBLBranchItem.Size = New System.Drawing.Size(29, 13)
        Me.LBLBranchItem.TabIndex = 23
        Me.LBLBranchItem.Tag = "5"
        Me.LBLBranchItem.Text = ":ریز3"
        '
        'LblCreditDay
        '
        Me.LblCreditDay.AutoSize = True
        Me.LblCreditDay.BackColor = System.Drawing.Color.Transparent
        Me.LblCreditDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCreditDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCreditDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCreditDay.Location = New System.Drawing.Point(347, 92)
        Me.LblCreditDay.Name = "LblCreditDay"
        Me.LblCreditDay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblCreditDay.Size = New System.Drawing.Size(20, 13)
        Me.LblCreditDay.TabIndex = 22
        Me.LblCreditDay.Text = "روز"
        '
        'CreditDays
        '
        Me.CreditDays.AcceptsReturn = True
        Me.CreditDays.BackColor = System.Drawing.Color.Ivory
        Me.CreditDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CreditDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CreditDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CreditDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CreditDays.Location = New System.Drawing.Point(371, 88)
        Me.CreditDays.MaxLength = 8
        Me.CreditDays.Name = "CreditDays"
        Me.CreditDays.ReadOnly = True
        Me.CreditDays.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.CreditDays.Size = New System.Drawing.Size(45, 21)
        Me.CreditDays.TabIndex = 9
        Me.CreditDays.TabStop = False
        Me.CreditDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCreditDays
        '
        Me.LblCreditDays.AutoSize = True
        Me.LblCreditDays.BackColor = System.Drawing.Color.Transparent
        Me.LblCreditDays.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCreditDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCreditDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCreditDays.Location = New System.Drawing.Point(422, 92)
        Me.LblCreditDays.Name = "LblCreditDays"
        Me.LblCreditDays.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblCreditDays.Size = New System.Drawing.Size(36, 13)
        Me.LblCreditDays.TabIndex = 21
        Me.LblCreditDays.Text = "تاخیر :"
        '
        'RPDsc
        '
        Me.RPDsc.AcceptsTab = True
        Me.RPDsc.AllowDrop = True
        Me.RPDsc.AutoSize = False
        Me.RPDsc.BackColor = System.Drawing.Color.Ivory
        Me.RPDsc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RPDsc.DataType = GetType(Integer)
        Me.RPDsc.DisableOnNoData = False
        Me.RPDsc.DropDownFormAlign = CType(2, C1.Win.C1Input.DropDownFormAlignmentEnum)
        Me.RPDsc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RPDsc.FormatType = CType(1, C1.Win.C1Input.FormatTypeEnum)
        Me.RPDsc.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.RPDsc.Location = New System.Drawing.Point(317, 27)
        Me.RPDsc.Name = "RPDsc"
        Me.RPDsc.Size = New System.Drawing.Size(317, 22)
        Me.RPDsc.TabIndex = 1
        Me.RPDsc.Tag = Nothing
        Me.RPDsc.Value = 0
        Me.RPDsc.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'RowDesc
        '
        Me.RowDesc.AcceptsReturn = True
        Me.RowDesc.BackColor = System.Drawing.Color.Ivory
        Me.RowDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RowDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RowDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RowDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RowDesc.Location = New System.Drawing.Point(459, 88)
        Me.RowDesc.MaxLength = 250
        Me.RowDesc.Name = "RowDesc"
        Me.RowDesc.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.RowDesc.Size = New System.Drawing.Size(287, 22)
        Me.RowDesc.TabIndex = 8
        Me.RowDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RowTax
        '
        Me.RowTax.BackColor = System.Drawing.Color.Ivory
        Me.RowTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RowTax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RowTax.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.RowTax.DisplayFormat.CustomFormat = "###,###,###,###"
        Me.RowTax.DisplayFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.RowTax.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.RowTax.EditFormat.CustomFormat = "###,###,###,###"
        Me.RowTax.EditFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.RowTax.EditFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.RowTax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RowTax.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.RowTax.Location = New System.Drawing.Point(381, 58)
        Me.RowTax.MaxLength = 15
        Me.RowTax.Name = "RowTax"
        Me.RowTax.Size = New System.Drawing.Size(113, 20)
        Me.RowTax.TabIndex = 5
        Me.RowTax.Tag = Nothing
        Me.RowTax.Value = CType(0, Decimal)
        Me.RowTax.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'RowPrice
        '
        Me.RowPrice.BackColor = System.Drawing.Color.Ivory
        Me.RowPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RowPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RowPrice.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.RowPrice.DisplayFormat.CustomFormat = "###,###,###,###,###"
        Me.RowPrice.DisplayFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.RowPrice.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.RowPrice.EditFormat.CustomFormat = "###,###,###,###,###"
        Me.RowPrice.EditFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.RowPrice.EditFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.RowPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RowPrice.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.RowPrice.Location = New System.Drawing.Point(572, 58)
        Me.RowPrice.MaxLength = 16
        Me.RowPrice.Name = "RowPrice"
        Me.RowPrice.Size = New System.Drawing.Size(174, 20)
        Me.RowPrice.TabIndex = 4
        Me.RowPrice.Tag = Nothing
        Me.RowPrice.Value = CType(0, Decimal)
        Me.RowPrice.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtBaseNo
        '
        Me.txtBaseNo.Location = New System.Drawing.Point(66, 27)
        Me.txtBaseNo.Name = "txtBaseNo"
        Me.txtBaseNo.Properties.Appearance.BackColor = System.Drawing.Color.Ivory
        Me.txtBaseNo.Properties.Appearance.Options.UseBackColor = True
        Me.txtBaseNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtBaseNo.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F2)
        Me.txtBaseNo.Properties.MaxLength = 6
        Me.txtBaseNo.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtBaseNo.Properties.PopupBorderStyle = CType(2, DevExpress.XtraEditors.Controls.PopupBorderStyles)
        Me.txtBaseNo.Properties.PopupWidthMode = CType(2, DevExpress.XtraEditors.PopupWidthMode)
        Me.txtBaseNo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.txtBaseNo.Properties.ValidateOnEnterKey = True
        Me.txtBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.txtBaseNo.Size = New System.Drawing.Size(108, 20)
        Me.txtBaseNo.TabIndex = 3
        '
        'txtBaseYear
        '
        Me.txtBaseYear.AcceptsReturn = True
        Me.txtBaseYear.BackColor = System.Drawing.Color.Ivory
        Me.txtBaseYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaseYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBaseYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseYear.Location = New System.Drawing.Point(8, 27)
        Me.txtBaseYear.MaxLength = 5
        Me.txtBaseYear.Name = "txtBaseYear"
        Me.txtBaseYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBaseYear.Size = New System.Drawing.Size(56, 22)
        Me.txtBaseYear.TabIndex = 2
        Me.txtBaseYear.TabStop = False
        Me.txtBaseYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DetailCode1
        '
        Me.DetailCode1.AcceptsReturn = True
        Me.DetailCode1.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailCode1.Location = New System.Drawing.Point(215, 59)
        Me.DetailCode1.MaxLength = 8
        Me.DetailCode1.Name = "DetailCode1"
        Me.DetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.DetailCode1.Size = New System.Drawing.Size(71, 21)
        Me.DetailCode1.TabIndex = 6
        Me.DetailCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailDesc1
        '
        Me.DetailDesc1.AcceptsReturn = True
        Me.DetailDesc1.BackColor = System.Drawing.Color.Ivory
        Me.DetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DetailDesc1.Location = New System.Drawing.Point(8, 59)
        Me.DetailDesc1.MaxLength = 0
        Me.DetailDesc1.Name = "DetailDesc1"
        Me.DetailDesc1.ReadOnly = True
        Me.DetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.DetailDesc1.Size = New System.Drawing.Size(204, 21)
        Me.DetailDesc1.TabIndex = 7
        Me.DetailDesc1.TabStop = False
        Me.DetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRPID
        '
        Me.txtRPID.AcceptsReturn = True
        Me.txtRPID.BackColor = System.Drawing.Color.Ivory
        Me.txtRPID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRPID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRPID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRPID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRPID.Location = New System.Drawing.Point(637, 27)
        Me.txtRPID.MaxLength = 8
        Me.txtRPID.Name = "txtRPID"
        Me.txtRPID.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.txtRPID.Size = New System.Drawing.Size(109, 22)
        Me.txtRPID.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(177, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label12.Size = New System.Drawing.Size(11, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Tag = ""
        Me.Label12.Text = ":"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(752, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = ": شرح"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(500, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = ": مبلغ ماليات "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(752, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = ":  مبلغ "
        '
        'lblDetail1
        '
        Me.lblDetail1.AutoSize = True
        Me.lblDetail1.BackColor = System.Drawing.Color.Transparent
        Me.lblDetail1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetail1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDetail1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetail1.Location = New System.Drawing.Point(289, 61)
        Me.lblDetail1.Name = "lblDetail1"
        Me.lblDetail1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDetail1.Size = New System.Drawing.Size(74, 13)
        Me.lblDetail1.TabIndex = 19
        Me.lblDetail1.Text = "پرداخت كننده :"
        '
        'lblRPDsc
        '
        Me.lblRPDsc.AutoSize = True
        Me.lblRPDsc.BackColor = System.Drawing.Color.Transparent
        Me.lblRPDsc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRPDsc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRPDsc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRPDsc.Location = New System.Drawing.Point(752, 31)
        Me.lblRPDsc.Name = "lblRPDsc"
        Me.lblRPDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRPDsc.Size = New System.Drawing.Size(44, 13)
        Me.lblRPDsc.TabIndex = 14
        Me.lblRPDsc.Text = "مصرف :"
        '
        'lblBaseTitle
        '
        Me.lblBaseTitle.AutoSize = True
        Me.lblBaseTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblBaseTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseTitle.Location = New System.Drawing.Point(187, 31)
        Me.lblBaseTitle.Name = "lblBaseTitle"
        Me.lblBaseTitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBaseTitle.Size = New System.Drawing.Size(49, 13)
        Me.lblBaseTitle.TabIndex = 15
        Me.lblBaseTitle.Text = "نوع مرجع"
        '
        'ssfAction
        '
        Me.ssfAction.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.ssfAction.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssfAction.Appearance.Options.UseBackColor = True
        Me.ssfAction.Appearance.Options.UseForeColor = True
        Me.ssfAction.AutoSize = True
        Me.ssfAction.Controls.Add(Me.CmdAquire)
        Me.ssfAction.Controls.Add(Me.cmdSave)
        Me.ssfAction.Controls.Add(Me.cmdNew)
        Me.ssfAction.Location = New System.Drawing.Point(0, 382)
        Me.ssfAction.Name = "ssfAction"
        Me.ssfAction.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.ssfAction.ShowCaption = False
        Me.ssfAction.Size = New System.Drawing.Size(89, 139)
        Me.ssfAction.TabIndex = 38
        '
        'lblAst
        '
        Me.lblAst.AutoSize = True
        Me.lblAst.BackColor = System.Drawing.Color.Transparent
        Me.lblAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAst.ForeColor = System.Drawing.Color.Black
        Me.lblAst.Location = New System.Drawing.Point(552, 527)
        Me.lblAst.Name = "lblAst"
        Me.lblAst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAst.Size = New System.Drawing.Size(38, 13)
        Me.lblAst.TabIndex = 72
        Me.lblAst.Text = "معين :"
        Me.lblAst.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotal.Location = New System.Drawing.Point(226, 527)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotal.Size = New System.Drawing.Size(37, 13)
        Me.lblTotal.TabIndex = 79
        Me.lblTotal.Text = "جمع:  "
        '
        'fgList
        '
        Me.fgList.BackColor = System.Drawing.Color.Ivory
        Me.fgList.BackColorAlternate = System.Drawing.Color.Ivory
        Me.fgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.fgList.Cols = 17
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = CType(5, C1.Win.C1FlexGrid.Classic.ExplorerBarSettings)
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(94, 382)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(725, 139)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 3
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.UseCompatibleTextRendering = False
        Me.fgList.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'adcRPTypeSource
        '
        '
        'adcRecBankSource
        '
        '
        'LbldiffTotalCreditdays
        '
        Me.LbldiffTotalCreditdays.AutoSize = True
        Me.LbldiffTotalCreditdays.BackColor = System.Drawing.Color.Transparent
        Me.LbldiffTotalCreditdays.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbldiffTotalCreditdays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbldiffTotalCreditdays.Location = New System.Drawing.Point(53, 528)
        Me.LbldiffTotalCreditdays.Name = "LbldiffTotalCreditdays"
        Me.LbldiffTotalCreditdays.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LbldiffTotalCreditdays.Size = New System.Drawing.Size(39, 13)
        Me.LbldiffTotalCreditdays.TabIndex = 80
        Me.LbldiffTotalCreditdays.Text = "تاخیر:  "
        '
        'txtdiffTotalcreditdays
        '
        Me.txtdiffTotalcreditdays.AcceptsReturn = True
        Me.txtdiffTotalcreditdays.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtdiffTotalcreditdays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdiffTotalcreditdays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtdiffTotalcreditdays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtdiffTotalcreditdays.Location = New System.Drawing.Point(3, 525)
        Me.txtdiffTotalcreditdays.MaxLength = 0
        Me.txtdiffTotalcreditdays.Name = "txtdiffTotalcreditdays"
        Me.txtdiffTotalcreditdays.ReadOnly = True
        Me.txtdiffTotalcreditdays.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtdiffTotalcreditdays.Size = New System.Drawing.Size(49, 21)
        Me.txtdiffTotalcreditdays.TabIndex = 81
        '
        'frmRecPay_new
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 570)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmdLoadExcel)
        Me.Controls.Add(Me.txtdiffTotalcreditdays)
        Me.Controls.Add(Me.LbldiffTotalCreditdays)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.txtAst)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.tlbMain)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.ssfRecCheq)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.ssfAction)
        Me.Controls.Add(Me.lblAst)
        Me.Controls.Add(Me.lblTotal)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecPay_new"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دريافت پرداخت"
        Me.tlbMain.ResumeLayout(False)
        Me.tlbMain.PerformLayout()
        CType(Me.Frame4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.CmbCheqGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssfRecCheq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssfRecCheq.ResumeLayout(False)
        Me.ssfRecCheq.PerformLayout()
        CType(Me.MaliatPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ntxtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Account.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.RPDsc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RowTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RowPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBaseNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssfAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssfAction.ResumeLayout(False)
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRPTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRecBankSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
