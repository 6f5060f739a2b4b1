Partial Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodInOut))
        Dim QRCodeGenerator1 As DevExpress.XtraPrinting.BarCode.QRCodeGenerator = New DevExpress.XtraPrinting.BarCode.QRCodeGenerator()
        Dim Code93ExtendedGenerator1 As DevExpress.XtraPrinting.BarCode.Code93ExtendedGenerator = New DevExpress.XtraPrinting.BarCode.Code93ExtendedGenerator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.chkSpeed = New System.Windows.Forms.CheckBox()
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.CmdBarcodeRet = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.fraBase = New DevExpress.XtraEditors.GroupControl()
        Me.txtTypeGroups = New System.Windows.Forms.TextBox()
        Me.BaseInv = New System.Windows.Forms.TextBox()
        Me.BaseInvDesc = New System.Windows.Forms.TextBox()
        Me.BaseYear = New System.Windows.Forms.TextBox()
        Me.RDBaseNo = New System.Windows.Forms.TextBox()
        Me.txtPrjDetailDesc = New System.Windows.Forms.TextBox()
        Me.txtDetailDesc = New System.Windows.Forms.TextBox()
        Me.txtDetailCode = New System.Windows.Forms.TextBox()
        Me.txtPrjDetailCode = New System.Windows.Forms.TextBox()
        Me.lblTypeGroups = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBaseName = New System.Windows.Forms.Label()
        Me.lblDetailName = New System.Windows.Forms.Label()
        Me.lblPrjDetailFlag = New System.Windows.Forms.Label()
        Me.cmbTypeGroups = New System.Windows.Forms.ComboBox()
        Me.fraList = New DevExpress.XtraEditors.GroupControl()
        Me.txtGoodCode = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.CmdBarcodePrintMain = New C1.Win.C1Input.C1SplitButton()
        Me.CmdBarcodePrint = New C1.Win.C1Input.DropDownItem()
        Me.CmdPageSetup = New C1.Win.C1Input.DropDownItem()
        Me.BrCodeControl = New DevExpress.XtraEditors.BarCodeControl()
        Me.Lcndropdown = New C1.Win.C1Input.C1DropDownControl()
        Me.txtTmpBase = New System.Windows.Forms.TextBox()
        Me.txttmpGood = New System.Windows.Forms.TextBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.vsfGoodList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.mseStrDate = New System.Windows.Forms.MaskedTextBox()
        Me.tlbMain = New System.Windows.Forms.ToolStrip()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TlbExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbPrev = New System.Windows.Forms.ToolStripButton()
        Me.Tlbchap = New System.Windows.Forms.ToolStripButton()
        Me.TlbDel = New System.Windows.Forms.ToolStripButton()
        Me.TlbModify = New System.Windows.Forms.ToolStripButton()
        Me.TlbLoad = New System.Windows.Forms.ToolStripButton()
        Me.TlbLoadFrom = New System.Windows.Forms.ToolStripButton()
        Me.TlbTransInfo = New System.Windows.Forms.ToolStripButton()
        Me.TlbBatchGen = New System.Windows.Forms.ToolStripButton()
        Me.TlbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbRefrence = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HeaderRelation = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailRelation = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.Text1 = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdFilter = New System.Windows.Forms.ToolStripButton()
        Me.CmdRmvFilter = New System.Windows.Forms.ToolStripButton()
        Me.CmdDocChanges = New System.Windows.Forms.ToolStripButton()
        Me.cmdRDViewAllGrid = New System.Windows.Forms.ToolStripButton()
        Me.fraMain = New DevExpress.XtraEditors.GroupControl()
        Me.dcmSubType = New System.Windows.Forms.ComboBox()
        Me.adcSubRDTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dcmTypeNo = New System.Windows.Forms.ComboBox()
        Me.adcRecDlvTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dcmInvCode = New System.Windows.Forms.ComboBox()
        Me.txtTypeNo = New System.Windows.Forms.TextBox()
        Me.txtInvCode = New System.Windows.Forms.TextBox()
        Me.tempDocNo = New System.Windows.Forms.TextBox()
        Me.txtSerialNo = New System.Windows.Forms.TextBox()
        Me.txtRecDeliver = New System.Windows.Forms.TextBox()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.cmbRDType = New System.Windows.Forms.ComboBox()
        Me.mseRDNo = New System.Windows.Forms.MaskedTextBox()
        Me.mseFinancYear = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblRecDeliver = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.MenuDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuAddRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.SplitBarcode = New System.Windows.Forms.SplitContainer()
        Me.CmdSel = New System.Windows.Forms.Button()
        Me.BarCodeControl1 = New DevExpress.XtraEditors.BarCodeControl()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.TileViewColumn0 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkProvider = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBase.SuspendLayout()
        CType(Me.fraList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraList.SuspendLayout()
        CType(Me.txtGoodCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdBarcodePrintMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lcndropdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vsfGoodList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlbMain.SuspendLayout()
        CType(Me.fraMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMain.SuspendLayout()
        CType(Me.adcSubRDTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRecDlvTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuDoc.SuspendLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SplitBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitBarcode.Panel1.SuspendLayout()
        Me.SplitBarcode.Panel2.SuspendLayout()
        Me.SplitBarcode.SuspendLayout()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(78, 411)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(62, 40)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Tag = ""
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(9, 411)
        Me.cmdNew.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdNew.Size = New System.Drawing.Size(62, 40)
        Me.cmdNew.TabIndex = 4
        Me.cmdNew.Tag = ""
        Me.ToolTip1.SetToolTip(Me.cmdNew, "جديد")
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'chkSpeed
        '
        Me.chkSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSpeed.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed.BackgroundImage = CType(resources.GetObject("chkSpeed.BackgroundImage"), System.Drawing.Image)
        Me.chkSpeed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.chkSpeed.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed.Location = New System.Drawing.Point(457, 422)
        Me.chkSpeed.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSpeed.Name = "chkSpeed"
        Me.chkSpeed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSpeed.Size = New System.Drawing.Size(28, 25)
        Me.chkSpeed.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.chkSpeed, "حرکت سریع")
        Me.chkSpeed.UseVisualStyleBackColor = False
        '
        'ChkBarcode
        '
        Me.ChkBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.ChkBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkBarcode.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkBarcode.Checked = True
        Me.ChkBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBarcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkBarcode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkBarcode.Location = New System.Drawing.Point(1014, 425)
        Me.ChkBarcode.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(10, 10)
        Me.ChkBarcode.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.ChkBarcode, "حرکت سریع")
        Me.ChkBarcode.UseVisualStyleBackColor = False
        '
        'CmdBarcodeRet
        '
        Me.CmdBarcodeRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBarcodeRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBarcodeRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBarcodeRet.Image = CType(resources.GetObject("CmdBarcodeRet.Image"), System.Drawing.Image)
        Me.CmdBarcodeRet.Location = New System.Drawing.Point(22, 13)
        Me.CmdBarcodeRet.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdBarcodeRet.Name = "CmdBarcodeRet"
        Me.CmdBarcodeRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBarcodeRet.Size = New System.Drawing.Size(43, 29)
        Me.CmdBarcodeRet.TabIndex = 6
        Me.CmdBarcodeRet.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.CmdBarcodeRet, "بازيابي")
        Me.CmdBarcodeRet.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(71, 12)
        Me.ExpExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(43, 29)
        Me.ExpExcel.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodName.BackColor = System.Drawing.Color.Ivory
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtGoodName.Location = New System.Drawing.Point(489, 425)
        Me.txtGoodName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGoodName.MaxLength = 150
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.ReadOnly = True
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodName.Size = New System.Drawing.Size(370, 21)
        Me.txtGoodName.TabIndex = 27
        Me.txtGoodName.TabStop = False
        Me.txtGoodName.Tag = "list"
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraBase
        '
        Me.fraBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraBase.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.fraBase.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.Appearance.Options.UseBackColor = True
        Me.fraBase.Appearance.Options.UseForeColor = True
        Me.fraBase.Controls.Add(Me.txtTypeGroups)
        Me.fraBase.Controls.Add(Me.BaseInv)
        Me.fraBase.Controls.Add(Me.BaseInvDesc)
        Me.fraBase.Controls.Add(Me.BaseYear)
        Me.fraBase.Controls.Add(Me.RDBaseNo)
        Me.fraBase.Controls.Add(Me.txtPrjDetailDesc)
        Me.fraBase.Controls.Add(Me.txtDetailDesc)
        Me.fraBase.Controls.Add(Me.txtDetailCode)
        Me.fraBase.Controls.Add(Me.txtPrjDetailCode)
        Me.fraBase.Controls.Add(Me.lblTypeGroups)
        Me.fraBase.Controls.Add(Me.Label2)
        Me.fraBase.Controls.Add(Me.lblBaseName)
        Me.fraBase.Controls.Add(Me.lblDetailName)
        Me.fraBase.Controls.Add(Me.lblPrjDetailFlag)
        Me.fraBase.Controls.Add(Me.cmbTypeGroups)
        Me.fraBase.Location = New System.Drawing.Point(4, 89)
        Me.fraBase.Margin = New System.Windows.Forms.Padding(2)
        Me.fraBase.Name = "fraBase"
        Me.fraBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraBase.ShowCaption = False
        Me.fraBase.Size = New System.Drawing.Size(1024, 60)
        Me.fraBase.TabIndex = 1
        Me.fraBase.UseDisabledStatePainter = False
        '
        'txtTypeGroups
        '
        Me.txtTypeGroups.AcceptsReturn = True
        Me.txtTypeGroups.BackColor = System.Drawing.SystemColors.Window
        Me.txtTypeGroups.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeGroups.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTypeGroups.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeGroups.Location = New System.Drawing.Point(217, 6)
        Me.txtTypeGroups.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTypeGroups.MaxLength = 6
        Me.txtTypeGroups.Name = "txtTypeGroups"
        Me.txtTypeGroups.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTypeGroups.Size = New System.Drawing.Size(52, 21)
        Me.txtTypeGroups.TabIndex = 4
        Me.txtTypeGroups.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTypeGroups.Visible = False
        '
        'BaseInv
        '
        Me.BaseInv.AcceptsReturn = True
        Me.BaseInv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseInv.BackColor = System.Drawing.SystemColors.Window
        Me.BaseInv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseInv.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BaseInv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseInv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BaseInv.Location = New System.Drawing.Point(859, 6)
        Me.BaseInv.Margin = New System.Windows.Forms.Padding(2)
        Me.BaseInv.MaxLength = 6
        Me.BaseInv.Name = "BaseInv"
        Me.BaseInv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseInv.Size = New System.Drawing.Size(78, 21)
        Me.BaseInv.TabIndex = 0
        Me.BaseInv.Tag = "list"
        Me.BaseInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BaseInvDesc
        '
        Me.BaseInvDesc.AcceptsReturn = True
        Me.BaseInvDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseInvDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.BaseInvDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseInvDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BaseInvDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseInvDesc.ForeColor = System.Drawing.Color.Blue
        Me.BaseInvDesc.Location = New System.Drawing.Point(662, 6)
        Me.BaseInvDesc.Margin = New System.Windows.Forms.Padding(2)
        Me.BaseInvDesc.MaxLength = 0
        Me.BaseInvDesc.Name = "BaseInvDesc"
        Me.BaseInvDesc.ReadOnly = True
        Me.BaseInvDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseInvDesc.Size = New System.Drawing.Size(193, 21)
        Me.BaseInvDesc.TabIndex = 1
        Me.BaseInvDesc.TabStop = False
        Me.BaseInvDesc.Tag = "No"
        Me.BaseInvDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BaseYear
        '
        Me.BaseYear.AcceptsReturn = True
        Me.BaseYear.BackColor = System.Drawing.SystemColors.Window
        Me.BaseYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BaseYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BaseYear.Location = New System.Drawing.Point(347, 5)
        Me.BaseYear.Margin = New System.Windows.Forms.Padding(2)
        Me.BaseYear.MaxLength = 6
        Me.BaseYear.Name = "BaseYear"
        Me.BaseYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseYear.Size = New System.Drawing.Size(54, 21)
        Me.BaseYear.TabIndex = 3
        Me.BaseYear.TabStop = False
        Me.BaseYear.Tag = "list"
        Me.BaseYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RDBaseNo
        '
        Me.RDBaseNo.AcceptsReturn = True
        Me.RDBaseNo.BackColor = System.Drawing.SystemColors.Window
        Me.RDBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RDBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RDBaseNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RDBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RDBaseNo.Location = New System.Drawing.Point(405, 5)
        Me.RDBaseNo.Margin = New System.Windows.Forms.Padding(2)
        Me.RDBaseNo.MaxLength = 6
        Me.RDBaseNo.Name = "RDBaseNo"
        Me.RDBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RDBaseNo.Size = New System.Drawing.Size(82, 21)
        Me.RDBaseNo.TabIndex = 2
        Me.RDBaseNo.Tag = "list"
        Me.RDBaseNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrjDetailDesc
        '
        Me.txtPrjDetailDesc.AcceptsReturn = True
        Me.txtPrjDetailDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtPrjDetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrjDetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrjDetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPrjDetailDesc.ForeColor = System.Drawing.Color.Blue
        Me.txtPrjDetailDesc.Location = New System.Drawing.Point(-2, 30)
        Me.txtPrjDetailDesc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPrjDetailDesc.MaxLength = 0
        Me.txtPrjDetailDesc.Name = "txtPrjDetailDesc"
        Me.txtPrjDetailDesc.ReadOnly = True
        Me.txtPrjDetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrjDetailDesc.Size = New System.Drawing.Size(216, 21)
        Me.txtPrjDetailDesc.TabIndex = 9
        Me.txtPrjDetailDesc.TabStop = False
        Me.txtPrjDetailDesc.Tag = "No"
        Me.txtPrjDetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDetailDesc
        '
        Me.txtDetailDesc.AcceptsReturn = True
        Me.txtDetailDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDetailDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailDesc.ForeColor = System.Drawing.Color.Blue
        Me.txtDetailDesc.Location = New System.Drawing.Point(662, 30)
        Me.txtDetailDesc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDetailDesc.MaxLength = 0
        Me.txtDetailDesc.Name = "txtDetailDesc"
        Me.txtDetailDesc.ReadOnly = True
        Me.txtDetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDetailDesc.Size = New System.Drawing.Size(193, 21)
        Me.txtDetailDesc.TabIndex = 7
        Me.txtDetailDesc.TabStop = False
        Me.txtDetailDesc.Tag = "No"
        Me.txtDetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDetailCode
        '
        Me.txtDetailCode.AcceptsReturn = True
        Me.txtDetailCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailCode.Location = New System.Drawing.Point(859, 30)
        Me.txtDetailCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDetailCode.MaxLength = 8
        Me.txtDetailCode.Name = "txtDetailCode"
        Me.txtDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDetailCode.Size = New System.Drawing.Size(78, 21)
        Me.txtDetailCode.TabIndex = 6
        Me.txtDetailCode.Tag = "list"
        Me.txtDetailCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrjDetailCode
        '
        Me.txtPrjDetailCode.AcceptsReturn = True
        Me.txtPrjDetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrjDetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrjDetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrjDetailCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPrjDetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrjDetailCode.Location = New System.Drawing.Point(217, 30)
        Me.txtPrjDetailCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPrjDetailCode.MaxLength = 8
        Me.txtPrjDetailCode.Name = "txtPrjDetailCode"
        Me.txtPrjDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrjDetailCode.Size = New System.Drawing.Size(51, 21)
        Me.txtPrjDetailCode.TabIndex = 8
        Me.txtPrjDetailCode.Tag = "list"
        Me.txtPrjDetailCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTypeGroups
        '
        Me.lblTypeGroups.AutoSize = True
        Me.lblTypeGroups.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeGroups.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTypeGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTypeGroups.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypeGroups.Location = New System.Drawing.Point(273, 8)
        Me.lblTypeGroups.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTypeGroups.Name = "lblTypeGroups"
        Me.lblTypeGroups.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTypeGroups.Size = New System.Drawing.Size(65, 13)
        Me.lblTypeGroups.TabIndex = 46
        Me.lblTypeGroups.Text = ":کد گروه مبنا"
        Me.lblTypeGroups.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(942, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "شعبه از:"
        '
        'lblBaseName
        '
        Me.lblBaseName.AutoSize = True
        Me.lblBaseName.BackColor = System.Drawing.Color.Transparent
        Me.lblBaseName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBaseName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseName.Location = New System.Drawing.Point(491, 7)
        Me.lblBaseName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaseName.Name = "lblBaseName"
        Me.lblBaseName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBaseName.Size = New System.Drawing.Size(34, 13)
        Me.lblBaseName.TabIndex = 40
        Me.lblBaseName.Text = "مبنا : "
        '
        'lblDetailName
        '
        Me.lblDetailName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDetailName.AutoSize = True
        Me.lblDetailName.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDetailName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailName.Location = New System.Drawing.Point(942, 32)
        Me.lblDetailName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDetailName.Size = New System.Drawing.Size(44, 13)
        Me.lblDetailName.TabIndex = 39
        Me.lblDetailName.Text = "تفصيل :"
        '
        'lblPrjDetailFlag
        '
        Me.lblPrjDetailFlag.AutoSize = True
        Me.lblPrjDetailFlag.BackColor = System.Drawing.Color.Transparent
        Me.lblPrjDetailFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrjDetailFlag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPrjDetailFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrjDetailFlag.Location = New System.Drawing.Point(272, 32)
        Me.lblPrjDetailFlag.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPrjDetailFlag.Name = "lblPrjDetailFlag"
        Me.lblPrjDetailFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPrjDetailFlag.Size = New System.Drawing.Size(69, 13)
        Me.lblPrjDetailFlag.TabIndex = 38
        Me.lblPrjDetailFlag.Text = "تفصيل پروژه :"
        '
        'cmbTypeGroups
        '
        Me.cmbTypeGroups.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTypeGroups.DisplayMember = "TGName"
        Me.cmbTypeGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeGroups.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTypeGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbTypeGroups.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTypeGroups.FormattingEnabled = True
        Me.cmbTypeGroups.Location = New System.Drawing.Point(0, 6)
        Me.cmbTypeGroups.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbTypeGroups.Name = "cmbTypeGroups"
        Me.cmbTypeGroups.Size = New System.Drawing.Size(213, 21)
        Me.cmbTypeGroups.TabIndex = 5
        Me.cmbTypeGroups.Tag = "list"
        Me.cmbTypeGroups.ValueMember = "TGCode"
        Me.cmbTypeGroups.Visible = False
        '
        'fraList
        '
        Me.fraList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraList.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.fraList.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraList.Appearance.Options.UseBackColor = True
        Me.fraList.Appearance.Options.UseForeColor = True
        Me.fraList.Controls.Add(Me.txtGoodCode)
        Me.fraList.Controls.Add(Me.CmdBarcodePrintMain)
        Me.fraList.Controls.Add(Me.BrCodeControl)
        Me.fraList.Controls.Add(Me.Lcndropdown)
        Me.fraList.Controls.Add(Me.txtTmpBase)
        Me.fraList.Controls.Add(Me.txttmpGood)
        Me.fraList.Controls.Add(Me.Report1)
        Me.fraList.Controls.Add(Me.vsfGoodList)
        Me.fraList.Location = New System.Drawing.Point(7, 153)
        Me.fraList.Margin = New System.Windows.Forms.Padding(2)
        Me.fraList.Name = "fraList"
        Me.fraList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraList.ShowCaption = False
        Me.fraList.Size = New System.Drawing.Size(1026, 254)
        Me.fraList.TabIndex = 2
        Me.fraList.Tag = "No"
        Me.fraList.UseDisabledStatePainter = False
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.AcceptsTab = True
        Me.txtGoodCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodCode.AutoCompleteDisplayMember = "GoodCode"
        Me.txtGoodCode.AutoCompleteValueMember = "GoodCode"
        Me.txtGoodCode.AutoScroll = True
        Me.txtGoodCode.BackColor = System.Drawing.Color.Ivory
        Me.txtGoodCode.Delimiter = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtGoodCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.Location = New System.Drawing.Point(673, 55)
        Me.txtGoodCode.MinimumSize = New System.Drawing.Size(120, 15)
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.NullText = " "
        Me.txtGoodCode.RootElement.Alignment = System.Drawing.ContentAlignment.TopRight
        Me.txtGoodCode.RootElement.ApplyShapeToControl = True
        Me.txtGoodCode.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.Auto
        Me.txtGoodCode.RootElement.CanFocus = True
        Me.txtGoodCode.RootElement.ClickMode = Telerik.WinControls.ClickMode.Release
        Me.txtGoodCode.RootElement.ClipDrawing = False
        Me.txtGoodCode.RootElement.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentContent
        Me.txtGoodCode.RootElement.FlipText = False
        Me.txtGoodCode.RootElement.MinSize = New System.Drawing.Size(120, 15)
        Me.txtGoodCode.Size = New System.Drawing.Size(166, 24)
        Me.txtGoodCode.TabIndex = 75
        Me.txtGoodCode.Text = "1234"
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdBarcodePrintMain
        '
        Me.CmdBarcodePrintMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdBarcodePrintMain.BackColor = System.Drawing.Color.Ivory
        Me.CmdBarcodePrintMain.FlatAppearance.BorderSize = 0
        Me.CmdBarcodePrintMain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdBarcodePrintMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdBarcodePrintMain.Image = CType(resources.GetObject("CmdBarcodePrintMain.Image"), System.Drawing.Image)
        Me.CmdBarcodePrintMain.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdBarcodePrintMain.Items.Add(Me.CmdBarcodePrint)
        Me.CmdBarcodePrintMain.Items.Add(Me.CmdPageSetup)
        Me.CmdBarcodePrintMain.Location = New System.Drawing.Point(219, 110)
        Me.CmdBarcodePrintMain.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdBarcodePrintMain.Name = "CmdBarcodePrintMain"
        Me.CmdBarcodePrintMain.Size = New System.Drawing.Size(16, 116)
        Me.CmdBarcodePrintMain.TabIndex = 74
        Me.CmdBarcodePrintMain.UseVisualStyleBackColor = False
        Me.CmdBarcodePrintMain.Visible = False
        Me.CmdBarcodePrintMain.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'CmdBarcodePrint
        '
        Me.CmdBarcodePrint.Image = CType(resources.GetObject("CmdBarcodePrint.Image"), System.Drawing.Image)
        Me.CmdBarcodePrint.ImageAlign = C1.Win.C1Input.Enums.InputImageAlignment.MiddleLeft
        Me.CmdBarcodePrint.ImageScaling = C1.Win.C1Input.Enums.InputImageScaling.StretchImageProportionally
        Me.CmdBarcodePrint.Text = "چاپ"
        '
        'CmdPageSetup
        '
        Me.CmdPageSetup.Image = CType(resources.GetObject("CmdPageSetup.Image"), System.Drawing.Image)
        Me.CmdPageSetup.ImageAlign = C1.Win.C1Input.Enums.InputImageAlignment.MiddleLeft
        Me.CmdPageSetup.ImageScaling = C1.Win.C1Input.Enums.InputImageScaling.StretchImageProportionally
        Me.CmdPageSetup.Text = "اندازه"
        '
        'BrCodeControl
        '
        Me.BrCodeControl.AutoModule = True
        Me.BrCodeControl.BackColor = System.Drawing.Color.Ivory
        Me.BrCodeControl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BrCodeControl.ForeColor = System.Drawing.Color.Black
        Me.BrCodeControl.Location = New System.Drawing.Point(242, 81)
        Me.BrCodeControl.Margin = New System.Windows.Forms.Padding(2)
        Me.BrCodeControl.Module = 0R
        Me.BrCodeControl.Name = "BrCodeControl"
        Me.BrCodeControl.Padding = New System.Windows.Forms.Padding(8, 2, 8, 0)
        Me.BrCodeControl.Size = New System.Drawing.Size(50, 48)
        QRCodeGenerator1.CompactionMode = DevExpress.XtraPrinting.BarCode.QRCodeCompactionMode.Byte
        QRCodeGenerator1.Version = DevExpress.XtraPrinting.BarCode.QRCodeVersion.Version01
        Me.BrCodeControl.Symbology = QRCodeGenerator1
        Me.BrCodeControl.TabIndex = 73
        Me.BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.Visible = False
        '
        'Lcndropdown
        '
        Me.Lcndropdown.BackColor = System.Drawing.Color.Ivory
        Me.Lcndropdown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lcndropdown.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lcndropdown.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.Lcndropdown.Location = New System.Drawing.Point(4, 37)
        Me.Lcndropdown.Margin = New System.Windows.Forms.Padding(2)
        Me.Lcndropdown.Name = "Lcndropdown"
        Me.Lcndropdown.ShowContextMenu = False
        Me.Lcndropdown.ShowFocusRectangle = True
        Me.Lcndropdown.Size = New System.Drawing.Size(150, 19)
        Me.Lcndropdown.TabIndex = 54
        Me.Lcndropdown.TabStop = False
        Me.Lcndropdown.Tag = Nothing
        Me.Lcndropdown.Visible = False
        Me.Lcndropdown.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'txtTmpBase
        '
        Me.txtTmpBase.AcceptsReturn = True
        Me.txtTmpBase.BackColor = System.Drawing.Color.Ivory
        Me.txtTmpBase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTmpBase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTmpBase.Location = New System.Drawing.Point(72, 58)
        Me.txtTmpBase.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTmpBase.MaxLength = 0
        Me.txtTmpBase.Name = "txtTmpBase"
        Me.txtTmpBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTmpBase.Size = New System.Drawing.Size(44, 21)
        Me.txtTmpBase.TabIndex = 30
        Me.txtTmpBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTmpBase.Visible = False
        '
        'txttmpGood
        '
        Me.txttmpGood.AcceptsReturn = True
        Me.txttmpGood.BackColor = System.Drawing.Color.Ivory
        Me.txttmpGood.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttmpGood.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txttmpGood.Location = New System.Drawing.Point(120, 58)
        Me.txttmpGood.Margin = New System.Windows.Forms.Padding(2)
        Me.txttmpGood.MaxLength = 0
        Me.txttmpGood.Name = "txttmpGood"
        Me.txttmpGood.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txttmpGood.Size = New System.Drawing.Size(26, 21)
        Me.txttmpGood.TabIndex = 29
        Me.txttmpGood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttmpGood.Visible = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(168, 79)
        Me.Report1.Margin = New System.Windows.Forms.Padding(2)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 53
        Me.Report1.Tag = "No"
        '
        'vsfGoodList
        '
        Me.vsfGoodList.AutoClipboard = True
        Me.vsfGoodList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.vsfGoodList.AutoSearchDelay = 2.0R
        Me.vsfGoodList.BackColor = System.Drawing.Color.Ivory
        Me.vsfGoodList.BackColorAlternate = System.Drawing.Color.Ivory
        Me.vsfGoodList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.vsfGoodList.Cols = 30
        Me.vsfGoodList.ColumnInfo = resources.GetString("vsfGoodList.ColumnInfo")
        Me.vsfGoodList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.vsfGoodList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.vsfGoodList.ExtendLastCol = True
        Me.vsfGoodList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.vsfGoodList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.vsfGoodList.Location = New System.Drawing.Point(2, 2)
        Me.vsfGoodList.Margin = New System.Windows.Forms.Padding(2)
        Me.vsfGoodList.Name = "vsfGoodList"
        Me.vsfGoodList.NodeClosedPicture = Nothing
        Me.vsfGoodList.NodeOpenPicture = Nothing
        Me.vsfGoodList.OutlineCol = 0
        Me.vsfGoodList.Rows = 2
        Me.vsfGoodList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.vsfGoodList.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.vsfGoodList.Size = New System.Drawing.Size(1022, 250)
        Me.vsfGoodList.StyleInfo = resources.GetString("vsfGoodList.StyleInfo")
        Me.vsfGoodList.TabIndex = 0
        Me.vsfGoodList.Tag = "No"
        Me.vsfGoodList.TextStyle = C1.Win.C1FlexGrid.Classic.TextStyleSettings.flexTextInsetLight
        Me.vsfGoodList.Tree.Column = 0
        Me.vsfGoodList.TreeColor = System.Drawing.Color.DarkGray
        Me.vsfGoodList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'mseStrDate
        '
        Me.mseStrDate.AllowPromptAsInput = False
        Me.mseStrDate.BackColor = System.Drawing.SystemColors.Window
        Me.mseStrDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseStrDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseStrDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseStrDate.Location = New System.Drawing.Point(347, 31)
        Me.mseStrDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mseStrDate.Mask = "####/##/##"
        Me.mseStrDate.Name = "mseStrDate"
        Me.mseStrDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mseStrDate.Size = New System.Drawing.Size(138, 21)
        Me.mseStrDate.TabIndex = 7
        Me.mseStrDate.Tag = "list"
        Me.mseStrDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'tlbMain
        '
        Me.tlbMain.BackColor = System.Drawing.Color.Tan
        Me.tlbMain.CanOverflow = False
        Me.tlbMain.ImageList = Me.ImageList1
        Me.tlbMain.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tlbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbExit, Me.ToolStripSeparator4, Me.TlbPrev, Me.Tlbchap, Me.TlbDel, Me.TlbModify, Me.TlbLoad, Me.TlbLoadFrom, Me.TlbTransInfo, Me.TlbBatchGen, Me.TlbSaveAs, Me.ToolStripSeparator3, Me.TlbRefrence, Me.cmdLast, Me.cmdNext, Me.Text1, Me.cmdPrevious, Me.cmdFirst, Me.ToolStripSeparator1, Me.cmdFilter, Me.CmdRmvFilter, Me.CmdDocChanges, Me.cmdRDViewAllGrid})
        Me.tlbMain.Location = New System.Drawing.Point(0, 0)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tlbMain.Size = New System.Drawing.Size(1859, 31)
        Me.tlbMain.TabIndex = 26
        Me.tlbMain.Tag = ""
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
        Me.TlbExit.Size = New System.Drawing.Size(50, 26)
        Me.TlbExit.ToolTipText = "خروج"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'TlbPrev
        '
        Me.TlbPrev.AutoSize = False
        Me.TlbPrev.Enabled = False
        Me.TlbPrev.Image = CType(resources.GetObject("TlbPrev.Image"), System.Drawing.Image)
        Me.TlbPrev.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbPrev.Name = "TlbPrev"
        Me.TlbPrev.Size = New System.Drawing.Size(50, 26)
        Me.TlbPrev.Text = "مشاهده"
        Me.TlbPrev.Visible = False
        '
        'Tlbchap
        '
        Me.Tlbchap.AutoSize = False
        Me.Tlbchap.Enabled = False
        Me.Tlbchap.Image = CType(resources.GetObject("Tlbchap.Image"), System.Drawing.Image)
        Me.Tlbchap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tlbchap.Name = "Tlbchap"
        Me.Tlbchap.Size = New System.Drawing.Size(50, 26)
        Me.Tlbchap.ToolTipText = " چاپ : CTRL+ P"
        '
        'TlbDel
        '
        Me.TlbDel.AutoSize = False
        Me.TlbDel.Enabled = False
        Me.TlbDel.Image = CType(resources.GetObject("TlbDel.Image"), System.Drawing.Image)
        Me.TlbDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbDel.Name = "TlbDel"
        Me.TlbDel.Size = New System.Drawing.Size(50, 26)
        Me.TlbDel.ToolTipText = "حذف"
        '
        'TlbModify
        '
        Me.TlbModify.AutoSize = False
        Me.TlbModify.Enabled = False
        Me.TlbModify.Image = CType(resources.GetObject("TlbModify.Image"), System.Drawing.Image)
        Me.TlbModify.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbModify.Name = "TlbModify"
        Me.TlbModify.Size = New System.Drawing.Size(50, 26)
        Me.TlbModify.ToolTipText = "اصلاح"
        '
        'TlbLoad
        '
        Me.TlbLoad.AutoSize = False
        Me.TlbLoad.Image = CType(resources.GetObject("TlbLoad.Image"), System.Drawing.Image)
        Me.TlbLoad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbLoad.Name = "TlbLoad"
        Me.TlbLoad.Size = New System.Drawing.Size(50, 26)
        Me.TlbLoad.ToolTipText = "بازيابي"
        '
        'TlbLoadFrom
        '
        Me.TlbLoadFrom.AutoSize = False
        Me.TlbLoadFrom.Image = CType(resources.GetObject("TlbLoadFrom.Image"), System.Drawing.Image)
        Me.TlbLoadFrom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbLoadFrom.Name = "TlbLoadFrom"
        Me.TlbLoadFrom.Size = New System.Drawing.Size(50, 26)
        Me.TlbLoadFrom.Text = "بازيابي از"
        Me.TlbLoadFrom.Visible = False
        '
        'TlbTransInfo
        '
        Me.TlbTransInfo.AutoSize = False
        Me.TlbTransInfo.Image = CType(resources.GetObject("TlbTransInfo.Image"), System.Drawing.Image)
        Me.TlbTransInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbTransInfo.Name = "TlbTransInfo"
        Me.TlbTransInfo.Size = New System.Drawing.Size(50, 26)
        Me.TlbTransInfo.ToolTipText = "اطلاعات حمل"
        '
        'TlbBatchGen
        '
        Me.TlbBatchGen.AutoSize = False
        Me.TlbBatchGen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbBatchGen.Image = CType(resources.GetObject("TlbBatchGen.Image"), System.Drawing.Image)
        Me.TlbBatchGen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbBatchGen.Name = "TlbBatchGen"
        Me.TlbBatchGen.Size = New System.Drawing.Size(50, 26)
        Me.TlbBatchGen.ToolTipText = "تولید سری خرید"
        Me.TlbBatchGen.Visible = False
        '
        'TlbSaveAs
        '
        Me.TlbSaveAs.AutoSize = False
        Me.TlbSaveAs.Image = CType(resources.GetObject("TlbSaveAs.Image"), System.Drawing.Image)
        Me.TlbSaveAs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSaveAs.Name = "TlbSaveAs"
        Me.TlbSaveAs.Size = New System.Drawing.Size(50, 26)
        Me.TlbSaveAs.ToolTipText = "ثبت مشابه"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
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
        'cmdLast
        '
        Me.cmdLast.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(28, 28)
        Me.cmdLast.Text = "آخرین"
        '
        'cmdNext
        '
        Me.cmdNext.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(28, 28)
        Me.cmdNext.Text = "بعدی"
        '
        'Text1
        '
        Me.Text1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Text1.Enabled = False
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text1.Size = New System.Drawing.Size(100, 31)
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
        Me.cmdPrevious.Size = New System.Drawing.Size(28, 28)
        Me.cmdPrevious.Text = "قبلی"
        '
        'cmdFirst
        '
        Me.cmdFirst.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(28, 28)
        Me.cmdFirst.Text = "اولین"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'cmdFilter
        '
        Me.cmdFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFilter.Image = CType(resources.GetObject("cmdFilter.Image"), System.Drawing.Image)
        Me.cmdFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.Size = New System.Drawing.Size(28, 28)
        Me.cmdFilter.Text = "فیلتر"
        '
        'CmdRmvFilter
        '
        Me.CmdRmvFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CmdRmvFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdRmvFilter.Image = CType(resources.GetObject("CmdRmvFilter.Image"), System.Drawing.Image)
        Me.CmdRmvFilter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.CmdRmvFilter.Name = "CmdRmvFilter"
        Me.CmdRmvFilter.Size = New System.Drawing.Size(28, 28)
        Me.CmdRmvFilter.Text = "حذف فیلتر"
        Me.CmdRmvFilter.ToolTipText = "حذف فیلتر"
        '
        'CmdDocChanges
        '
        Me.CmdDocChanges.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CmdDocChanges.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdDocChanges.Image = CType(resources.GetObject("CmdDocChanges.Image"), System.Drawing.Image)
        Me.CmdDocChanges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdDocChanges.Name = "CmdDocChanges"
        Me.CmdDocChanges.Size = New System.Drawing.Size(28, 28)
        Me.CmdDocChanges.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.CmdDocChanges.ToolTipText = "نمایش تغییرات"
        '
        'cmdRDViewAllGrid
        '
        Me.cmdRDViewAllGrid.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdRDViewAllGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRDViewAllGrid.Image = CType(resources.GetObject("cmdRDViewAllGrid.Image"), System.Drawing.Image)
        Me.cmdRDViewAllGrid.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.cmdRDViewAllGrid.Name = "cmdRDViewAllGrid"
        Me.cmdRDViewAllGrid.Size = New System.Drawing.Size(28, 28)
        Me.cmdRDViewAllGrid.ToolTipText = "نمایش همه رسید/تحویل ها"
        '
        'fraMain
        '
        Me.fraMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraMain.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Appearance.Options.UseBackColor = True
        Me.fraMain.Appearance.Options.UseForeColor = True
        Me.fraMain.Controls.Add(Me.dcmSubType)
        Me.fraMain.Controls.Add(Me.dcmTypeNo)
        Me.fraMain.Controls.Add(Me.dcmInvCode)
        Me.fraMain.Controls.Add(Me.mseStrDate)
        Me.fraMain.Controls.Add(Me.txtTypeNo)
        Me.fraMain.Controls.Add(Me.txtInvCode)
        Me.fraMain.Controls.Add(Me.tempDocNo)
        Me.fraMain.Controls.Add(Me.txtSerialNo)
        Me.fraMain.Controls.Add(Me.txtRecDeliver)
        Me.fraMain.Controls.Add(Me.txtDesc)
        Me.fraMain.Controls.Add(Me.cmbRDType)
        Me.fraMain.Controls.Add(Me.mseRDNo)
        Me.fraMain.Controls.Add(Me.mseFinancYear)
        Me.fraMain.Controls.Add(Me.Label3)
        Me.fraMain.Controls.Add(Me.Label10)
        Me.fraMain.Controls.Add(Me.lblRecDeliver)
        Me.fraMain.Controls.Add(Me.Label6)
        Me.fraMain.Controls.Add(Me.Label8)
        Me.fraMain.Controls.Add(Me.Label7)
        Me.fraMain.Controls.Add(Me.Label4)
        Me.fraMain.Controls.Add(Me.Label1)
        Me.fraMain.Location = New System.Drawing.Point(4, 2)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(2)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraMain.ShowCaption = False
        Me.fraMain.Size = New System.Drawing.Size(1024, 83)
        Me.fraMain.TabIndex = 0
        Me.fraMain.Tag = "List"
        Me.fraMain.Text = " "
        Me.fraMain.UseDisabledStatePainter = False
        '
        'dcmSubType
        '
        Me.dcmSubType.BackColor = System.Drawing.SystemColors.Window
        Me.dcmSubType.DataSource = Me.adcSubRDTypeSource
        Me.dcmSubType.DisplayMember = "SubRDTypeDsc"
        Me.dcmSubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dcmSubType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dcmSubType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dcmSubType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dcmSubType.FormattingEnabled = True
        Me.dcmSubType.Location = New System.Drawing.Point(3, 30)
        Me.dcmSubType.Margin = New System.Windows.Forms.Padding(2)
        Me.dcmSubType.Name = "dcmSubType"
        Me.dcmSubType.Size = New System.Drawing.Size(176, 21)
        Me.dcmSubType.TabIndex = 8
        Me.dcmSubType.ValueMember = "SubRDTypeNo"
        '
        'dcmTypeNo
        '
        Me.dcmTypeNo.BackColor = System.Drawing.SystemColors.Window
        Me.dcmTypeNo.DataSource = Me.adcRecDlvTypeSource
        Me.dcmTypeNo.DisplayMember = "RecDlvTypeDsc"
        Me.dcmTypeNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dcmTypeNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dcmTypeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dcmTypeNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dcmTypeNo.FormattingEnabled = True
        Me.dcmTypeNo.Location = New System.Drawing.Point(10, 5)
        Me.dcmTypeNo.Margin = New System.Windows.Forms.Padding(2)
        Me.dcmTypeNo.Name = "dcmTypeNo"
        Me.dcmTypeNo.Size = New System.Drawing.Size(244, 21)
        Me.dcmTypeNo.TabIndex = 4
        Me.dcmTypeNo.Tag = "list"
        Me.dcmTypeNo.ValueMember = "RecDlvType"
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
        Me.dcmInvCode.Location = New System.Drawing.Point(662, 5)
        Me.dcmInvCode.Margin = New System.Windows.Forms.Padding(2)
        Me.dcmInvCode.Name = "dcmInvCode"
        Me.dcmInvCode.Size = New System.Drawing.Size(225, 21)
        Me.dcmInvCode.TabIndex = 1
        Me.dcmInvCode.Tag = "list"
        Me.dcmInvCode.ValueMember = "InvCode"
        '
        'txtTypeNo
        '
        Me.txtTypeNo.AcceptsReturn = True
        Me.txtTypeNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTypeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTypeNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeNo.Location = New System.Drawing.Point(258, 5)
        Me.txtTypeNo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTypeNo.MaxLength = 0
        Me.txtTypeNo.Name = "txtTypeNo"
        Me.txtTypeNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTypeNo.Size = New System.Drawing.Size(59, 21)
        Me.txtTypeNo.TabIndex = 3
        Me.txtTypeNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInvCode
        '
        Me.txtInvCode.AcceptsReturn = True
        Me.txtInvCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtInvCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInvCode.Location = New System.Drawing.Point(891, 6)
        Me.txtInvCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txtInvCode.MaxLength = 0
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtInvCode.Size = New System.Drawing.Size(46, 21)
        Me.txtInvCode.TabIndex = 0
        Me.txtInvCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tempDocNo
        '
        Me.tempDocNo.AcceptsReturn = True
        Me.tempDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.tempDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tempDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tempDocNo.Enabled = False
        Me.tempDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.tempDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tempDocNo.Location = New System.Drawing.Point(3, 58)
        Me.tempDocNo.Margin = New System.Windows.Forms.Padding(2)
        Me.tempDocNo.MaxLength = 20
        Me.tempDocNo.Name = "tempDocNo"
        Me.tempDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tempDocNo.Size = New System.Drawing.Size(69, 21)
        Me.tempDocNo.TabIndex = 12
        Me.tempDocNo.Tag = "list"
        '
        'txtSerialNo
        '
        Me.txtSerialNo.AcceptsReturn = True
        Me.txtSerialNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerialNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerialNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSerialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerialNo.Location = New System.Drawing.Point(192, 55)
        Me.txtSerialNo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSerialNo.MaxLength = 20
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerialNo.Size = New System.Drawing.Size(77, 21)
        Me.txtSerialNo.TabIndex = 11
        Me.txtSerialNo.Tag = "list"
        '
        'txtRecDeliver
        '
        Me.txtRecDeliver.AcceptsReturn = True
        Me.txtRecDeliver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRecDeliver.BackColor = System.Drawing.SystemColors.Window
        Me.txtRecDeliver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecDeliver.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecDeliver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRecDeliver.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRecDeliver.Location = New System.Drawing.Point(662, 55)
        Me.txtRecDeliver.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRecDeliver.MaxLength = 50
        Me.txtRecDeliver.Name = "txtRecDeliver"
        Me.txtRecDeliver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRecDeliver.Size = New System.Drawing.Size(275, 21)
        Me.txtRecDeliver.TabIndex = 9
        Me.txtRecDeliver.Tag = "list"
        Me.txtRecDeliver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = True
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.Location = New System.Drawing.Point(347, 56)
        Me.txtDesc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDesc.MaxLength = 255
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDesc.Size = New System.Drawing.Size(139, 21)
        Me.txtDesc.TabIndex = 10
        Me.txtDesc.Tag = "list"
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbRDType
        '
        Me.cmbRDType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRDType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRDType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbRDType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbRDType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRDType.FormattingEnabled = True
        Me.cmbRDType.Location = New System.Drawing.Point(347, 5)
        Me.cmbRDType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbRDType.Name = "cmbRDType"
        Me.cmbRDType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbRDType.Size = New System.Drawing.Size(140, 21)
        Me.cmbRDType.TabIndex = 2
        Me.cmbRDType.Tag = "list"
        '
        'mseRDNo
        '
        Me.mseRDNo.AllowPromptAsInput = False
        Me.mseRDNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseRDNo.BackColor = System.Drawing.SystemColors.Window
        Me.mseRDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseRDNo.Enabled = False
        Me.mseRDNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseRDNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseRDNo.Location = New System.Drawing.Point(718, 31)
        Me.mseRDNo.Margin = New System.Windows.Forms.Padding(2)
        Me.mseRDNo.Name = "mseRDNo"
        Me.mseRDNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mseRDNo.Size = New System.Drawing.Size(219, 21)
        Me.mseRDNo.TabIndex = 5
        '
        'mseFinancYear
        '
        Me.mseFinancYear.AllowPromptAsInput = False
        Me.mseFinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mseFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.mseFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mseFinancYear.Enabled = False
        Me.mseFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mseFinancYear.Location = New System.Drawing.Point(662, 31)
        Me.mseFinancYear.Margin = New System.Windows.Forms.Padding(2)
        Me.mseFinancYear.Name = "mseFinancYear"
        Me.mseFinancYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mseFinancYear.Size = New System.Drawing.Size(52, 21)
        Me.mseFinancYear.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(76, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = ": سند "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(273, 60)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = ": سريال چاپي"
        '
        'lblRecDeliver
        '
        Me.lblRecDeliver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecDeliver.AutoSize = True
        Me.lblRecDeliver.BackColor = System.Drawing.Color.Transparent
        Me.lblRecDeliver.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecDeliver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRecDeliver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRecDeliver.Location = New System.Drawing.Point(938, 58)
        Me.lblRecDeliver.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRecDeliver.Name = "lblRecDeliver"
        Me.lblRecDeliver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRecDeliver.Size = New System.Drawing.Size(71, 13)
        Me.lblRecDeliver.TabIndex = 32
        Me.lblRecDeliver.Text = "تحويل دهنده :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(490, 58)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "توضيحات :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(490, 32)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(37, 14)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "تاريخ :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(491, 8)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(30, 14)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "نوع :"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(939, 8)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(58, 14)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "به شعبه :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(938, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "شماره :"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(872, 427)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "شرح:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(367, 184)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(37, 14)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "تاريخ :"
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
        'MenuDoc
        '
        Me.MenuDoc.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAddRow, Me.MnuCopy, Me.MnuPaste, Me.MnuCut, Me.MnuDel, Me.MnuUp, Me.MnuDown})
        Me.MenuDoc.Name = "MenuDoc"
        Me.MenuDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuDoc.Size = New System.Drawing.Size(135, 214)
        '
        'MnuAddRow
        '
        Me.MnuAddRow.Image = CType(resources.GetObject("MnuAddRow.Image"), System.Drawing.Image)
        Me.MnuAddRow.Name = "MnuAddRow"
        Me.MnuAddRow.Size = New System.Drawing.Size(134, 30)
        Me.MnuAddRow.Text = "سطر خالی"
        '
        'MnuCopy
        '
        Me.MnuCopy.Image = CType(resources.GetObject("MnuCopy.Image"), System.Drawing.Image)
        Me.MnuCopy.Name = "MnuCopy"
        Me.MnuCopy.Size = New System.Drawing.Size(134, 30)
        Me.MnuCopy.Text = "کپی"
        '
        'MnuPaste
        '
        Me.MnuPaste.Image = CType(resources.GetObject("MnuPaste.Image"), System.Drawing.Image)
        Me.MnuPaste.Name = "MnuPaste"
        Me.MnuPaste.Size = New System.Drawing.Size(134, 30)
        Me.MnuPaste.Text = "چسباندن"
        '
        'MnuCut
        '
        Me.MnuCut.Image = CType(resources.GetObject("MnuCut.Image"), System.Drawing.Image)
        Me.MnuCut.Name = "MnuCut"
        Me.MnuCut.Size = New System.Drawing.Size(134, 30)
        Me.MnuCut.Text = "برش"
        '
        'MnuDel
        '
        Me.MnuDel.Image = CType(resources.GetObject("MnuDel.Image"), System.Drawing.Image)
        Me.MnuDel.Name = "MnuDel"
        Me.MnuDel.Size = New System.Drawing.Size(134, 30)
        Me.MnuDel.Text = "حذف"
        '
        'MnuUp
        '
        Me.MnuUp.Name = "MnuUp"
        Me.MnuUp.Size = New System.Drawing.Size(134, 30)
        Me.MnuUp.Text = "بالا"
        '
        'MnuDown
        '
        Me.MnuDown.Name = "MnuDown"
        Me.MnuDown.Size = New System.Drawing.Size(134, 30)
        Me.MnuDown.Text = "پایین"
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 31)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitBarcode)
        Me.SplitMain.Panel1.Controls.Add(Me.Label5)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Panel1.Tag = "No"
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.Label12)
        Me.SplitMain.Panel2.Controls.Add(Me.ChkBarcode)
        Me.SplitMain.Panel2.Controls.Add(Me.fraMain)
        Me.SplitMain.Panel2.Controls.Add(Me.fraBase)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdSave)
        Me.SplitMain.Panel2.Controls.Add(Me.txtGoodName)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdNew)
        Me.SplitMain.Panel2.Controls.Add(Me.chkSpeed)
        Me.SplitMain.Panel2.Controls.Add(Me.fraList)
        Me.SplitMain.Panel2.Controls.Add(Me.Label9)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Panel2.Tag = "No"
        Me.SplitMain.Size = New System.Drawing.Size(1859, 490)
        Me.SplitMain.SplitterDistance = 825
        Me.SplitMain.TabIndex = 72
        Me.SplitMain.Tag = "No"
        '
        'SplitBarcode
        '
        Me.SplitBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitBarcode.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitBarcode.IsSplitterFixed = True
        Me.SplitBarcode.Location = New System.Drawing.Point(0, 0)
        Me.SplitBarcode.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitBarcode.Name = "SplitBarcode"
        Me.SplitBarcode.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitBarcode.Panel1
        '
        Me.SplitBarcode.Panel1.Controls.Add(Me.CmdSel)
        Me.SplitBarcode.Panel1.Controls.Add(Me.BarCodeControl1)
        Me.SplitBarcode.Panel1.Controls.Add(Me.MGrid)
        Me.SplitBarcode.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitBarcode.Panel1.Tag = "No"
        '
        'SplitBarcode.Panel2
        '
        Me.SplitBarcode.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitBarcode.Panel2.Controls.Add(Me.Label14)
        Me.SplitBarcode.Panel2.Controls.Add(Me.chkProvider)
        Me.SplitBarcode.Panel2.Controls.Add(Me.CmdBarcodeRet)
        Me.SplitBarcode.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitBarcode.Panel2.Tag = "No"
        Me.SplitBarcode.Size = New System.Drawing.Size(825, 490)
        Me.SplitBarcode.SplitterDistance = 439
        Me.SplitBarcode.SplitterWidth = 2
        Me.SplitBarcode.TabIndex = 28
        Me.SplitBarcode.Tag = "No"
        '
        'CmdSel
        '
        Me.CmdSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSel.Location = New System.Drawing.Point(489, 16)
        Me.CmdSel.Name = "CmdSel"
        Me.CmdSel.Size = New System.Drawing.Size(19, 16)
        Me.CmdSel.TabIndex = 1
        Me.CmdSel.Text = "."
        Me.CmdSel.UseVisualStyleBackColor = True
        '
        'BarCodeControl1
        '
        Me.BarCodeControl1.AutoModule = True
        Me.BarCodeControl1.BackColor = System.Drawing.Color.Ivory
        Me.BarCodeControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarCodeControl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BarCodeControl1.ForeColor = System.Drawing.Color.Black
        Me.BarCodeControl1.Location = New System.Drawing.Point(492, 96)
        Me.BarCodeControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.BarCodeControl1.Module = 0R
        Me.BarCodeControl1.Name = "BarCodeControl1"
        Me.BarCodeControl1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.BarCodeControl1.ShowText = False
        Me.BarCodeControl1.Size = New System.Drawing.Size(220, 35)
        Me.BarCodeControl1.Symbology = Code93ExtendedGenerator1
        Me.BarCodeControl1.TabIndex = 196
        Me.BarCodeControl1.Text = "1234aa"
        Me.BarCodeControl1.VerticalAlignment = DevExpress.Utils.VertAlignment.[Default]
        Me.BarCodeControl1.VerticalTextAlignment = DevExpress.Utils.VertAlignment.[Default]
        Me.BarCodeControl1.Visible = False
        '
        'MGrid
        '
        Me.MGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MGrid.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.MGrid.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.MGrid.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.MGrid.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.MGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.MGrid.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.MGrid.Location = New System.Drawing.Point(0, 0)
        Me.MGrid.MainView = Me.GV
        Me.MGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.MGrid.Name = "MGrid"
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1})
        Me.MGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MGrid.Size = New System.Drawing.Size(825, 439)
        Me.MGrid.TabIndex = 0
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand1})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.TileViewColumn0, Me.TileViewColumn8, Me.TileViewColumn12, Me.TileViewColumn2, Me.TileViewColumn1, Me.BandedGridColumn1, Me.TileViewColumn11, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5, Me.TileViewColumn6, Me.TileViewColumn7, Me.TileViewColumn9})
        Me.GV.GridControl = Me.MGrid
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.Editable = False
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.None
        Me.GV.OptionsFind.AlwaysVisible = True
        Me.GV.OptionsFind.FindDelay = 500
        Me.GV.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.GV.OptionsFind.FindNullPrompt = "عبارت جستجو..."
        Me.GV.OptionsView.AutoCalcPreviewLineCount = True
        Me.GV.OptionsView.ShowFooter = True
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.RowHeight = 35
        Me.GV.RowSeparatorHeight = 10
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "مشخصات کالا"
        Me.gridBand1.Columns.Add(Me.TileViewColumn0)
        Me.gridBand1.Columns.Add(Me.TileViewColumn8)
        Me.gridBand1.Columns.Add(Me.TileViewColumn12)
        Me.gridBand1.Columns.Add(Me.TileViewColumn1)
        Me.gridBand1.Columns.Add(Me.TileViewColumn3)
        Me.gridBand1.Columns.Add(Me.TileViewColumn4)
        Me.gridBand1.Columns.Add(Me.TileViewColumn5)
        Me.gridBand1.Columns.Add(Me.TileViewColumn9)
        Me.gridBand1.Columns.Add(Me.TileViewColumn6)
        Me.gridBand1.Columns.Add(Me.TileViewColumn7)
        Me.gridBand1.Columns.Add(Me.TileViewColumn2)
        Me.gridBand1.Columns.Add(Me.BandedGridColumn1)
        Me.gridBand1.Columns.Add(Me.TileViewColumn11)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.OptionsBand.AllowMove = False
        Me.gridBand1.OptionsBand.AllowPress = False
        Me.gridBand1.OptionsBand.FixedWidth = True
        Me.gridBand1.VisibleIndex = 0
        Me.gridBand1.Width = 939
        '
        'TileViewColumn0
        '
        Me.TileViewColumn0.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn0.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn0.Caption = "انتخاب"
        Me.TileViewColumn0.FieldName = "Sel"
        Me.TileViewColumn0.Name = "TileViewColumn0"
        Me.TileViewColumn0.OptionsColumn.AllowEdit = False
        Me.TileViewColumn0.OptionsColumn.AllowFocus = False
        Me.TileViewColumn0.OptionsColumn.TabStop = False
        Me.TileViewColumn0.Visible = True
        Me.TileViewColumn0.Width = 39
        '
        'TileViewColumn8
        '
        Me.TileViewColumn8.AppearanceCell.BackColor = System.Drawing.Color.Azure
        Me.TileViewColumn8.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileViewColumn8.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn8.Caption = "مقدار"
        Me.TileViewColumn8.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn8.FieldName = "Amount"
        Me.TileViewColumn8.GroupFormat.FormatString = "N0"
        Me.TileViewColumn8.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn8.Name = "TileViewColumn8"
        Me.TileViewColumn8.OptionsColumn.AllowEdit = False
        Me.TileViewColumn8.OptionsColumn.AllowFocus = False
        Me.TileViewColumn8.OptionsColumn.TabStop = False
        Me.TileViewColumn8.Visible = True
        Me.TileViewColumn8.Width = 76
        '
        'TileViewColumn12
        '
        Me.TileViewColumn12.Caption = "بارکد"
        Me.TileViewColumn12.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.TileViewColumn12.FieldName = "BarCode"
        Me.TileViewColumn12.MinWidth = 220
        Me.TileViewColumn12.Name = "TileViewColumn12"
        Me.TileViewColumn12.OptionsColumn.AllowEdit = False
        Me.TileViewColumn12.OptionsColumn.AllowFocus = False
        Me.TileViewColumn12.OptionsColumn.AllowSize = False
        Me.TileViewColumn12.OptionsColumn.FixedWidth = True
        Me.TileViewColumn12.OptionsColumn.TabStop = False
        Me.TileViewColumn12.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.TileViewColumn12.Visible = True
        Me.TileViewColumn12.Width = 220
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.ReadOnly = True
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.Caption = "کدکالا"
        Me.TileViewColumn1.FieldName = "GoodCode"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.AllowEdit = False
        Me.TileViewColumn1.OptionsColumn.AllowFocus = False
        Me.TileViewColumn1.OptionsColumn.TabStop = False
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.Width = 162
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.Caption = "واحد"
        Me.TileViewColumn3.FieldName = "CountUnit"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.AllowEdit = False
        Me.TileViewColumn3.OptionsColumn.AllowFocus = False
        Me.TileViewColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn3.OptionsColumn.TabStop = False
        Me.TileViewColumn3.Width = 20
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.Caption = "واحددوم"
        Me.TileViewColumn4.FieldName = "SecondUnit"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.AllowEdit = False
        Me.TileViewColumn4.OptionsColumn.AllowFocus = False
        Me.TileViewColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn4.OptionsColumn.ShowInExpressionEditor = False
        Me.TileViewColumn4.OptionsColumn.TabStop = False
        Me.TileViewColumn4.Width = 20
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.Caption = "ضریب"
        Me.TileViewColumn5.FieldName = "UnitsRatio"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.AllowEdit = False
        Me.TileViewColumn5.OptionsColumn.AllowFocus = False
        Me.TileViewColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn5.OptionsColumn.ShowInExpressionEditor = False
        Me.TileViewColumn5.OptionsColumn.TabStop = False
        Me.TileViewColumn5.Width = 20
        '
        'TileViewColumn9
        '
        Me.TileViewColumn9.Caption = "مقداردوم"
        Me.TileViewColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn9.FieldName = "SecondAmount"
        Me.TileViewColumn9.GroupFormat.FormatString = "N0"
        Me.TileViewColumn9.Name = "TileViewColumn9"
        Me.TileViewColumn9.OptionsColumn.AllowEdit = False
        Me.TileViewColumn9.OptionsColumn.AllowFocus = False
        Me.TileViewColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn9.OptionsColumn.TabStop = False
        Me.TileViewColumn9.Width = 20
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.Caption = "ویژگی 1"
        Me.TileViewColumn6.FieldName = "Spec9"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.OptionsColumn.AllowEdit = False
        Me.TileViewColumn6.OptionsColumn.AllowFocus = False
        Me.TileViewColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn6.OptionsColumn.ShowInExpressionEditor = False
        Me.TileViewColumn6.OptionsColumn.TabStop = False
        Me.TileViewColumn6.ShowUnboundExpressionMenu = True
        Me.TileViewColumn6.Width = 31
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.Caption = "ویژگی 2 "
        Me.TileViewColumn7.FieldName = "spec10"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.OptionsColumn.AllowEdit = False
        Me.TileViewColumn7.OptionsColumn.AllowFocus = False
        Me.TileViewColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn7.OptionsColumn.ShowInExpressionEditor = False
        Me.TileViewColumn7.OptionsColumn.TabStop = False
        Me.TileViewColumn7.Width = 29
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.Caption = "شرح"
        Me.TileViewColumn2.FieldName = "GoodName"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.AllowEdit = False
        Me.TileViewColumn2.OptionsColumn.AllowFocus = False
        Me.TileViewColumn2.OptionsColumn.TabStop = False
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.Width = 109
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "بارکد"
        Me.BandedGridColumn1.FieldName = "OtherT3"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn1.OptionsColumn.AllowFocus = False
        Me.BandedGridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.BandedGridColumn1.OptionsColumn.TabStop = False
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 130
        '
        'TileViewColumn11
        '
        Me.TileViewColumn11.Caption = "تصویر"
        Me.TileViewColumn11.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.TileViewColumn11.FieldName = "PicData"
        Me.TileViewColumn11.ImageOptions.SvgImageSize = New System.Drawing.Size(8, 8)
        Me.TileViewColumn11.Name = "TileViewColumn11"
        Me.TileViewColumn11.OptionsColumn.AllowEdit = False
        Me.TileViewColumn11.OptionsColumn.AllowFocus = False
        Me.TileViewColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn11.OptionsColumn.TabStop = False
        Me.TileViewColumn11.Visible = True
        Me.TileViewColumn11.Width = 203
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(693, 15)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(121, 32)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = " :تامین کننده"
        '
        'chkProvider
        '
        Me.chkProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProvider.Location = New System.Drawing.Point(307, 12)
        Me.chkProvider.Margin = New System.Windows.Forms.Padding(2)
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
        Me.chkProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.chkProvider.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.chkProvider.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.chkProvider.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.chkProvider.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.chkProvider.Size = New System.Drawing.Size(382, 20)
        Me.chkProvider.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(963, 425)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(47, 16)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "بارکد"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmGoodInOut
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1859, 521)
        Me.Controls.Add(Me.SplitMain)
        Me.Controls.Add(Me.tlbMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(10, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodInOut"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "رسيد انبار"
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBase.ResumeLayout(False)
        Me.fraBase.PerformLayout()
        CType(Me.fraList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraList.ResumeLayout(False)
        Me.fraList.PerformLayout()
        CType(Me.txtGoodCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdBarcodePrintMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lcndropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vsfGoodList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlbMain.ResumeLayout(False)
        Me.tlbMain.PerformLayout()
        CType(Me.fraMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.adcSubRDTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRecDlvTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuDoc.ResumeLayout(False)
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel1.PerformLayout()
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.Panel2.PerformLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SplitBarcode.Panel1.ResumeLayout(False)
        Me.SplitBarcode.Panel2.ResumeLayout(False)
        CType(Me.SplitBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitBarcode.ResumeLayout(False)
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
