Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatch))
        Dim Code93ExtendedGenerator2 As DevExpress.XtraPrinting.BarCode.Code93ExtendedGenerator = New DevExpress.XtraPrinting.BarCode.Code93ExtendedGenerator
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRet = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ChkBarcode = New System.Windows.Forms.CheckBox
        Me.CmdBarcodeRet = New System.Windows.Forms.Button
        Me.ExpExcel = New System.Windows.Forms.Button
        Me.tmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.CountUnit = New System.Windows.Forms.TextBox
        Me.LabelLang = New System.Windows.Forms.Label
        Me.GoodName = New System.Windows.Forms.TextBox
        Me.GoodCode = New Telerik.WinControls.UI.RadAutoCompleteBox
        Me.financYear = New System.Windows.Forms.TextBox
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.GTIN = New System.Windows.Forms.TextBox
        Me.IRC = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.UID = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.BCount = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.InvPlace = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Company = New System.Windows.Forms.ComboBox
        Me.Country = New System.Windows.Forms.ComboBox
        Me.CompExp = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._opnDate_0 = New System.Windows.Forms.RadioButton
        Me._opnDate_1 = New System.Windows.Forms.RadioButton
        Me.mseExpireDate = New System.Windows.Forms.MaskedTextBox
        Me.BatchNo = New System.Windows.Forms.TextBox
        Me.chkClosed = New System.Windows.Forms.CheckBox
        Me.Description = New System.Windows.Forms.TextBox
        Me.BatchDsc = New System.Windows.Forms.TextBox
        Me.mskProductDate = New System.Windows.Forms.MaskedTextBox
        Me.TestDatestr = New System.Windows.Forms.MaskedTextBox
        Me.mseConstractDate = New System.Windows.Forms.MaskedTextBox
        Me.lblConstractDate = New System.Windows.Forms.Label
        Me.lblReTest = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.opnDate = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.SplitMain = New System.Windows.Forms.SplitContainer
        Me.SplitBarcode = New System.Windows.Forms.SplitContainer
        Me.BrCodeControl = New DevExpress.XtraEditors.BarCodeControl
        Me.MGrid = New DevExpress.XtraGrid.GridControl
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.TileViewColumn0 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.TileViewColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.chkProvider = New DevExpress.XtraEditors.CheckedComboBoxEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.Frame1.SuspendLayout()
        CType(Me.GoodCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.opnDate, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.Enabled = False
        Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRet.Image = CType(resources.GetObject("cmdRet.Image"), System.Drawing.Image)
        Me.cmdRet.Location = New System.Drawing.Point(134, 387)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(56, 32)
        Me.cmdRet.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdRet, "جديد")
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(73, 387)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(56, 32)
        Me.cmdSave.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Enabled = False
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(196, 387)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(56, 32)
        Me.cmdDel.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(11, 387)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(56, 32)
        Me.cmdExit.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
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
        Me.ChkBarcode.Location = New System.Drawing.Point(548, 391)
        Me.ChkBarcode.Margin = New System.Windows.Forms.Padding(1)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(26, 23)
        Me.ChkBarcode.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.ChkBarcode, "حرکت سریع")
        Me.ChkBarcode.UseVisualStyleBackColor = False
        '
        'CmdBarcodeRet
        '
        Me.CmdBarcodeRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBarcodeRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBarcodeRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBarcodeRet.Image = CType(resources.GetObject("CmdBarcodeRet.Image"), System.Drawing.Image)
        Me.CmdBarcodeRet.Location = New System.Drawing.Point(45, 4)
        Me.CmdBarcodeRet.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdBarcodeRet.Name = "CmdBarcodeRet"
        Me.CmdBarcodeRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBarcodeRet.Size = New System.Drawing.Size(34, 26)
        Me.CmdBarcodeRet.TabIndex = 21
        Me.CmdBarcodeRet.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.CmdBarcodeRet, "بازيابي")
        Me.CmdBarcodeRet.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(6, 5)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(34, 23)
        Me.ExpExcel.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'tmrAlarm
        '
        Me.tmrAlarm.Enabled = True
        Me.tmrAlarm.Interval = 1000
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.CountUnit)
        Me.Frame1.Controls.Add(Me.LabelLang)
        Me.Frame1.Controls.Add(Me.GoodName)
        Me.Frame1.Controls.Add(Me.GoodCode)
        Me.Frame1.Controls.Add(Me.financYear)
        Me.Frame1.Controls.Add(Me.lblLanguage)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(561, 66)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'CountUnit
        '
        Me.CountUnit.AcceptsReturn = True
        Me.CountUnit.BackColor = System.Drawing.SystemColors.Info
        Me.CountUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CountUnit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CountUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CountUnit.Location = New System.Drawing.Point(4, 35)
        Me.CountUnit.Margin = New System.Windows.Forms.Padding(2)
        Me.CountUnit.MaxLength = 0
        Me.CountUnit.Name = "CountUnit"
        Me.CountUnit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CountUnit.Size = New System.Drawing.Size(92, 21)
        Me.CountUnit.TabIndex = 3
        Me.CountUnit.TabStop = False
        '
        'LabelLang
        '
        Me.LabelLang.BackColor = System.Drawing.Color.RoyalBlue
        Me.LabelLang.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelLang.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LabelLang.ForeColor = System.Drawing.Color.White
        Me.LabelLang.Location = New System.Drawing.Point(42, 12)
        Me.LabelLang.Name = "LabelLang"
        Me.LabelLang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelLang.Size = New System.Drawing.Size(104, 16)
        Me.LabelLang.TabIndex = 4
        Me.LabelLang.Text = "تاریخ میلادی"
        Me.LabelLang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GoodName
        '
        Me.GoodName.AcceptsReturn = True
        Me.GoodName.BackColor = System.Drawing.SystemColors.Info
        Me.GoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GoodName.Location = New System.Drawing.Point(97, 35)
        Me.GoodName.Margin = New System.Windows.Forms.Padding(2)
        Me.GoodName.MaxLength = 20
        Me.GoodName.Name = "GoodName"
        Me.GoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodName.Size = New System.Drawing.Size(272, 21)
        Me.GoodName.TabIndex = 2
        Me.GoodName.TabStop = False
        '
        'GoodCode
        '
        Me.GoodCode.AcceptsReturn = True
        Me.GoodCode.AutoCompleteDisplayMember = "GoodCode"
        Me.GoodCode.AutoCompleteValueMember = "GoodCode"
        Me.GoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.GoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodCode.Delimiter = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GoodCode.Location = New System.Drawing.Point(374, 35)
        Me.GoodCode.MaxLength = 20
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodCode.Size = New System.Drawing.Size(132, 21)
        Me.GoodCode.TabIndex = 1
        '
        'financYear
        '
        Me.financYear.AcceptsReturn = True
        Me.financYear.BackColor = System.Drawing.SystemColors.Window
        Me.financYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.financYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.financYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.financYear.Location = New System.Drawing.Point(424, 10)
        Me.financYear.Margin = New System.Windows.Forms.Padding(2)
        Me.financYear.MaxLength = 0
        Me.financYear.Name = "financYear"
        Me.financYear.ReadOnly = True
        Me.financYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.financYear.Size = New System.Drawing.Size(82, 21)
        Me.financYear.TabIndex = 0
        Me.financYear.TabStop = False
        '
        'lblLanguage
        '
        Me.lblLanguage.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLanguage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblLanguage.ForeColor = System.Drawing.Color.White
        Me.lblLanguage.Location = New System.Drawing.Point(8, 12)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLanguage.Size = New System.Drawing.Size(26, 16)
        Me.lblLanguage.TabIndex = 5
        Me.lblLanguage.Text = "EN"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(512, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ": كد كالا "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(512, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(42, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = ": سال مالي"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.GTIN)
        Me.Frame2.Controls.Add(Me.IRC)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.UID)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.BCount)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.InvPlace)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Company)
        Me.Frame2.Controls.Add(Me.Country)
        Me.Frame2.Controls.Add(Me.CompExp)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me._opnDate_0)
        Me.Frame2.Controls.Add(Me._opnDate_1)
        Me.Frame2.Controls.Add(Me.mseExpireDate)
        Me.Frame2.Controls.Add(Me.BatchNo)
        Me.Frame2.Controls.Add(Me.chkClosed)
        Me.Frame2.Controls.Add(Me.Description)
        Me.Frame2.Controls.Add(Me.BatchDsc)
        Me.Frame2.Controls.Add(Me.mskProductDate)
        Me.Frame2.Controls.Add(Me.TestDatestr)
        Me.Frame2.Controls.Add(Me.mseConstractDate)
        Me.Frame2.Controls.Add(Me.lblConstractDate)
        Me.Frame2.Controls.Add(Me.lblReTest)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Enabled = False
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(3, 64)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(561, 321)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'GTIN
        '
        Me.GTIN.AcceptsReturn = True
        Me.GTIN.BackColor = System.Drawing.SystemColors.Window
        Me.GTIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GTIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GTIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GTIN.Location = New System.Drawing.Point(98, 288)
        Me.GTIN.Margin = New System.Windows.Forms.Padding(2)
        Me.GTIN.MaxLength = 0
        Me.GTIN.Name = "GTIN"
        Me.GTIN.Size = New System.Drawing.Size(365, 21)
        Me.GTIN.TabIndex = 15
        Me.GTIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IRC
        '
        Me.IRC.AcceptsReturn = True
        Me.IRC.BackColor = System.Drawing.SystemColors.Window
        Me.IRC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IRC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IRC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IRC.Location = New System.Drawing.Point(97, 263)
        Me.IRC.Margin = New System.Windows.Forms.Padding(2)
        Me.IRC.MaxLength = 0
        Me.IRC.Name = "IRC"
        Me.IRC.Size = New System.Drawing.Size(365, 21)
        Me.IRC.TabIndex = 14
        Me.IRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(468, 265)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(64, 15)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = ": IRC"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(470, 294)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(64, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = ": GTIN"
        '
        'UID
        '
        Me.UID.AcceptsReturn = True
        Me.UID.BackColor = System.Drawing.SystemColors.Window
        Me.UID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UID.Location = New System.Drawing.Point(97, 238)
        Me.UID.Margin = New System.Windows.Forms.Padding(2)
        Me.UID.MaxLength = 0
        Me.UID.Name = "UID"
        Me.UID.Size = New System.Drawing.Size(365, 21)
        Me.UID.TabIndex = 13
        Me.UID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(469, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(67, 15)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = ": شناسه"
        '
        'BCount
        '
        Me.BCount.AcceptsReturn = True
        Me.BCount.BackColor = System.Drawing.SystemColors.Window
        Me.BCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BCount.Location = New System.Drawing.Point(12, 161)
        Me.BCount.Margin = New System.Windows.Forms.Padding(2)
        Me.BCount.MaxLength = 0
        Me.BCount.Name = "BCount"
        Me.BCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BCount.Size = New System.Drawing.Size(34, 21)
        Me.BCount.TabIndex = 9
        Me.BCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(51, 163)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = ": تعداددر مکان"
        '
        'InvPlace
        '
        Me.InvPlace.AcceptsReturn = True
        Me.InvPlace.BackColor = System.Drawing.SystemColors.Window
        Me.InvPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InvPlace.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InvPlace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InvPlace.Location = New System.Drawing.Point(97, 213)
        Me.InvPlace.Margin = New System.Windows.Forms.Padding(2)
        Me.InvPlace.MaxLength = 0
        Me.InvPlace.Name = "InvPlace"
        Me.InvPlace.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.InvPlace.Size = New System.Drawing.Size(365, 21)
        Me.InvPlace.TabIndex = 12
        Me.InvPlace.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(469, 215)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(86, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = ": مکان در انبار"
        '
        'Company
        '
        Me.Company.DisplayMember = "Company"
        Me.Company.FormattingEnabled = True
        Me.Company.Location = New System.Drawing.Point(12, 135)
        Me.Company.Name = "Company"
        Me.Company.Size = New System.Drawing.Size(172, 21)
        Me.Company.TabIndex = 7
        Me.Company.ValueMember = "Company"
        '
        'Country
        '
        Me.Country.DisplayMember = "Country"
        Me.Country.FormattingEnabled = True
        Me.Country.Location = New System.Drawing.Point(306, 135)
        Me.Country.Name = "Country"
        Me.Country.Size = New System.Drawing.Size(157, 21)
        Me.Country.TabIndex = 6
        Me.Country.ValueMember = "Country"
        '
        'CompExp
        '
        Me.CompExp.AcceptsReturn = True
        Me.CompExp.BackColor = System.Drawing.SystemColors.Window
        Me.CompExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CompExp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CompExp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CompExp.Location = New System.Drawing.Point(176, 161)
        Me.CompExp.Margin = New System.Windows.Forms.Padding(2)
        Me.CompExp.MaxLength = 0
        Me.CompExp.Name = "CompExp"
        Me.CompExp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CompExp.Size = New System.Drawing.Size(286, 21)
        Me.CompExp.TabIndex = 8
        Me.CompExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(466, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(94, 15)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = ":شماره آزمایشگاه"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(203, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(42, 15)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = ":شرکت"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(471, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = ":کشور"
        '
        '_opnDate_0
        '
        Me._opnDate_0.BackColor = System.Drawing.SystemColors.Control
        Me._opnDate_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnDate_0.Checked = True
        Me._opnDate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnDate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnDate.SetIndex(Me._opnDate_0, CType(0, Short))
        Me._opnDate_0.Location = New System.Drawing.Point(398, 61)
        Me._opnDate_0.Name = "_opnDate_0"
        Me._opnDate_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnDate_0.Size = New System.Drawing.Size(111, 19)
        Me._opnDate_0.TabIndex = 19
        Me._opnDate_0.TabStop = True
        Me._opnDate_0.Text = "تاريخ انقضاء:"
        Me._opnDate_0.UseVisualStyleBackColor = False
        '
        '_opnDate_1
        '
        Me._opnDate_1.BackColor = System.Drawing.SystemColors.Control
        Me._opnDate_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._opnDate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnDate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnDate.SetIndex(Me._opnDate_1, CType(1, Short))
        Me._opnDate_1.Location = New System.Drawing.Point(398, 85)
        Me._opnDate_1.Name = "_opnDate_1"
        Me._opnDate_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnDate_1.Size = New System.Drawing.Size(145, 20)
        Me._opnDate_1.TabIndex = 20
        Me._opnDate_1.TabStop = True
        Me._opnDate_1.Text = "بهترين تاريخ مصرف:"
        Me._opnDate_1.UseVisualStyleBackColor = False
        '
        'mseExpireDate
        '
        Me.mseExpireDate.AllowPromptAsInput = False
        Me.mseExpireDate.Location = New System.Drawing.Point(109, 61)
        Me.mseExpireDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mseExpireDate.Mask = "####/##/##"
        Me.mseExpireDate.Name = "mseExpireDate"
        Me.mseExpireDate.Size = New System.Drawing.Size(74, 21)
        Me.mseExpireDate.TabIndex = 3
        Me.mseExpireDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'BatchNo
        '
        Me.BatchNo.AcceptsReturn = True
        Me.BatchNo.BackColor = System.Drawing.SystemColors.Window
        Me.BatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BatchNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BatchNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BatchNo.Location = New System.Drawing.Point(373, 10)
        Me.BatchNo.Margin = New System.Windows.Forms.Padding(2)
        Me.BatchNo.MaxLength = 0
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BatchNo.Size = New System.Drawing.Size(66, 21)
        Me.BatchNo.TabIndex = 0
        '
        'chkClosed
        '
        Me.chkClosed.AutoSize = True
        Me.chkClosed.BackColor = System.Drawing.SystemColors.Control
        Me.chkClosed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClosed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkClosed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClosed.Location = New System.Drawing.Point(14, 187)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkClosed.Size = New System.Drawing.Size(79, 17)
        Me.chkClosed.TabIndex = 11
        Me.chkClosed.TabStop = False
        Me.chkClosed.Text = "بسته شده "
        Me.chkClosed.UseVisualStyleBackColor = False
        '
        'Description
        '
        Me.Description.AcceptsReturn = True
        Me.Description.BackColor = System.Drawing.SystemColors.Window
        Me.Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Description.Location = New System.Drawing.Point(98, 188)
        Me.Description.Margin = New System.Windows.Forms.Padding(2)
        Me.Description.MaxLength = 0
        Me.Description.Name = "Description"
        Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Description.Size = New System.Drawing.Size(364, 21)
        Me.Description.TabIndex = 10
        Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BatchDsc
        '
        Me.BatchDsc.AcceptsReturn = True
        Me.BatchDsc.BackColor = System.Drawing.SystemColors.Window
        Me.BatchDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BatchDsc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BatchDsc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BatchDsc.Location = New System.Drawing.Point(6, 10)
        Me.BatchDsc.Margin = New System.Windows.Forms.Padding(2)
        Me.BatchDsc.MaxLength = 0
        Me.BatchDsc.Name = "BatchDsc"
        Me.BatchDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BatchDsc.Size = New System.Drawing.Size(176, 21)
        Me.BatchDsc.TabIndex = 1
        Me.BatchDsc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mskProductDate
        '
        Me.mskProductDate.AllowPromptAsInput = False
        Me.mskProductDate.Enabled = False
        Me.mskProductDate.Location = New System.Drawing.Point(108, 86)
        Me.mskProductDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mskProductDate.Mask = "####/##/##"
        Me.mskProductDate.Name = "mskProductDate"
        Me.mskProductDate.Size = New System.Drawing.Size(74, 21)
        Me.mskProductDate.TabIndex = 4
        Me.mskProductDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TestDatestr
        '
        Me.TestDatestr.AllowPromptAsInput = False
        Me.TestDatestr.Location = New System.Drawing.Point(108, 109)
        Me.TestDatestr.Margin = New System.Windows.Forms.Padding(2)
        Me.TestDatestr.Mask = "####/##/##"
        Me.TestDatestr.Name = "TestDatestr"
        Me.TestDatestr.Size = New System.Drawing.Size(74, 21)
        Me.TestDatestr.TabIndex = 5
        Me.TestDatestr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mseConstractDate
        '
        Me.mseConstractDate.AllowPromptAsInput = False
        Me.mseConstractDate.Location = New System.Drawing.Point(108, 36)
        Me.mseConstractDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mseConstractDate.Mask = "####/##/##"
        Me.mseConstractDate.Name = "mseConstractDate"
        Me.mseConstractDate.Size = New System.Drawing.Size(74, 21)
        Me.mseConstractDate.TabIndex = 2
        Me.mseConstractDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblConstractDate
        '
        Me.lblConstractDate.AutoSize = True
        Me.lblConstractDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblConstractDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConstractDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConstractDate.Location = New System.Drawing.Point(446, 39)
        Me.lblConstractDate.Name = "lblConstractDate"
        Me.lblConstractDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConstractDate.Size = New System.Drawing.Size(66, 13)
        Me.lblConstractDate.TabIndex = 18
        Me.lblConstractDate.Text = ":تاريخ ساخت"
        Me.lblConstractDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReTest
        '
        Me.lblReTest.AutoSize = True
        Me.lblReTest.BackColor = System.Drawing.SystemColors.Control
        Me.lblReTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReTest.Location = New System.Drawing.Point(444, 112)
        Me.lblReTest.Name = "lblReTest"
        Me.lblReTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReTest.Size = New System.Drawing.Size(90, 13)
        Me.lblReTest.TabIndex = 21
        Me.lblReTest.Text = ": تاريخ تست مجدد"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(446, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(102, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = ": شماره سري خرید"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(469, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = ": شرح"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(207, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(68, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = ": بچ تولیدکننده"
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitBarcode)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.ChkBarcode)
        Me.SplitMain.Panel2.Controls.Add(Me.Label15)
        Me.SplitMain.Panel2.Controls.Add(Me.Frame1)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdExit)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdDel)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdRet)
        Me.SplitMain.Panel2.Controls.Add(Me.Frame2)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdSave)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(961, 430)
        Me.SplitMain.SplitterDistance = 389
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 6
        '
        'SplitBarcode
        '
        Me.SplitBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitBarcode.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitBarcode.Location = New System.Drawing.Point(0, 0)
        Me.SplitBarcode.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitBarcode.Name = "SplitBarcode"
        Me.SplitBarcode.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitBarcode.Panel1
        '
        Me.SplitBarcode.Panel1.Controls.Add(Me.BrCodeControl)
        Me.SplitBarcode.Panel1.Controls.Add(Me.MGrid)
        Me.SplitBarcode.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitBarcode.Panel2
        '
        Me.SplitBarcode.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitBarcode.Panel2.Controls.Add(Me.CmdBarcodeRet)
        Me.SplitBarcode.Panel2.Controls.Add(Me.chkProvider)
        Me.SplitBarcode.Panel2.Controls.Add(Me.Label14)
        Me.SplitBarcode.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitBarcode.Size = New System.Drawing.Size(389, 430)
        Me.SplitBarcode.SplitterDistance = 402
        Me.SplitBarcode.SplitterWidth = 2
        Me.SplitBarcode.TabIndex = 1
        '
        'BrCodeControl
        '
        Me.BrCodeControl.AutoModule = True
        Me.BrCodeControl.BackColor = System.Drawing.Color.Ivory
        Me.BrCodeControl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BrCodeControl.ForeColor = System.Drawing.Color.Black
        Me.BrCodeControl.Location = New System.Drawing.Point(27, 97)
        Me.BrCodeControl.Margin = New System.Windows.Forms.Padding(2)
        Me.BrCodeControl.Module = 0.0R
        Me.BrCodeControl.Name = "BrCodeControl"
        Me.BrCodeControl.Padding = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.BrCodeControl.ShowText = False
        Me.BrCodeControl.Size = New System.Drawing.Size(236, 26)
        Me.BrCodeControl.Symbology = Code93ExtendedGenerator2
        Me.BrCodeControl.TabIndex = 196
        Me.BrCodeControl.Text = "1234aa"
        Me.BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.Visible = False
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
        Me.MGrid.Size = New System.Drawing.Size(389, 402)
        Me.MGrid.TabIndex = 195
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand1})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.TileViewColumn0, Me.TileViewColumn12, Me.TileViewColumn2, Me.TileViewColumn1, Me.TileViewColumn11, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5, Me.TileViewColumn6, Me.TileViewColumn7, Me.TileViewColumn8, Me.TileViewColumn9})
        Me.GV.GridControl = Me.MGrid
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Append
        Me.GV.OptionsView.AutoCalcPreviewLineCount = True
        Me.GV.OptionsView.ShowFooter = True
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.RowHeight = 30
        Me.GV.RowSeparatorHeight = 6
        '
        'gridBand1
        '
        Me.gridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand1.Caption = "مشخصات کالا"
        Me.gridBand1.Columns.Add(Me.TileViewColumn0)
        Me.gridBand1.Columns.Add(Me.TileViewColumn12)
        Me.gridBand1.Columns.Add(Me.TileViewColumn1)
        Me.gridBand1.Columns.Add(Me.TileViewColumn3)
        Me.gridBand1.Columns.Add(Me.TileViewColumn8)
        Me.gridBand1.Columns.Add(Me.TileViewColumn4)
        Me.gridBand1.Columns.Add(Me.TileViewColumn5)
        Me.gridBand1.Columns.Add(Me.TileViewColumn9)
        Me.gridBand1.Columns.Add(Me.TileViewColumn6)
        Me.gridBand1.Columns.Add(Me.TileViewColumn7)
        Me.gridBand1.Columns.Add(Me.TileViewColumn2)
        Me.gridBand1.Columns.Add(Me.TileViewColumn11)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.OptionsBand.AllowMove = False
        Me.gridBand1.OptionsBand.AllowPress = False
        Me.gridBand1.OptionsBand.FixedWidth = True
        Me.gridBand1.VisibleIndex = 0
        Me.gridBand1.Width = 823
        '
        'TileViewColumn0
        '
        Me.TileViewColumn0.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn0.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn0.Caption = "انتخاب"
        Me.TileViewColumn0.FieldName = "Sel"
        Me.TileViewColumn0.Name = "TileViewColumn0"
        Me.TileViewColumn0.OptionsColumn.TabStop = False
        Me.TileViewColumn0.Visible = True
        Me.TileViewColumn0.Width = 39
        '
        'TileViewColumn12
        '
        Me.TileViewColumn12.Caption = "بارکد"
        Me.TileViewColumn12.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.TileViewColumn12.FieldName = "BarCode"
        Me.TileViewColumn12.ImageOptions.Alignment = System.Drawing.StringAlignment.Center
        Me.TileViewColumn12.Name = "TileViewColumn12"
        Me.TileViewColumn12.OptionsColumn.AllowEdit = False
        Me.TileViewColumn12.OptionsColumn.AllowSize = False
        Me.TileViewColumn12.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn12.OptionsColumn.TabStop = False
        Me.TileViewColumn12.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.TileViewColumn12.Visible = True
        Me.TileViewColumn12.Width = 263
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.ReadOnly = True
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TileViewColumn1.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn1.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn1.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn1.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn1.Caption = "کدکالا"
        Me.TileViewColumn1.FieldName = "GoodCode"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.AllowEdit = False
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.Width = 162
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn3.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn3.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn3.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn3.Caption = "واحد"
        Me.TileViewColumn3.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn3.FieldName = "CountUnit"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.AllowEdit = False
        Me.TileViewColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn3.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn3.Width = 20
        '
        'TileViewColumn8
        '
        Me.TileViewColumn8.AppearanceCell.BackColor = System.Drawing.Color.Azure
        Me.TileViewColumn8.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn8.Caption = "مقدار"
        Me.TileViewColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn8.FieldName = "Amount"
        Me.TileViewColumn8.Name = "TileViewColumn8"
        Me.TileViewColumn8.Width = 20
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn4.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn4.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn4.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn4.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn4.Caption = "واحددوم"
        Me.TileViewColumn4.FieldName = "SecondUnit"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.AllowEdit = False
        Me.TileViewColumn4.OptionsColumn.TabStop = False
        Me.TileViewColumn4.Width = 20
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn5.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn5.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn5.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn5.Caption = "ضریب"
        Me.TileViewColumn5.FieldName = "UnitsRatio"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.AllowEdit = False
        Me.TileViewColumn5.OptionsColumn.TabStop = False
        Me.TileViewColumn5.Width = 20
        '
        'TileViewColumn9
        '
        Me.TileViewColumn9.AppearanceCell.BackColor = System.Drawing.Color.Azure
        Me.TileViewColumn9.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn9.Caption = "مقداردوم"
        Me.TileViewColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn9.FieldName = "SecondAmount"
        Me.TileViewColumn9.Name = "TileViewColumn9"
        Me.TileViewColumn9.Width = 20
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TileViewColumn6.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn6.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn6.Caption = "ویژگی 1"
        Me.TileViewColumn6.FieldName = "Spec9"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.OptionsColumn.AllowEdit = False
        Me.TileViewColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn6.OptionsColumn.TabStop = False
        Me.TileViewColumn6.OptionsEditForm.Caption = "مارژین"
        Me.TileViewColumn6.ShowUnboundExpressionMenu = True
        Me.TileViewColumn6.Width = 31
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn7.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn7.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn7.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn7.Caption = "ویژگی 2 "
        Me.TileViewColumn7.FieldName = "spec10"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.OptionsColumn.AllowEdit = False
        Me.TileViewColumn7.OptionsColumn.TabStop = False
        Me.TileViewColumn7.Width = 29
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TileViewColumn2.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn2.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn2.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn2.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn2.Caption = "شرح"
        Me.TileViewColumn2.FieldName = "GoodName"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.AllowEdit = False
        Me.TileViewColumn2.OptionsColumn.TabStop = False
        Me.TileViewColumn2.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.Width = 198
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
        Me.TileViewColumn11.Width = 161
        '
        'chkProvider
        '
        Me.chkProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProvider.Location = New System.Drawing.Point(111, 8)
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
        Me.chkProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkProvider.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.chkProvider.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.chkProvider.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.chkProvider.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.chkProvider.Size = New System.Drawing.Size(189, 20)
        Me.chkProvider.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(304, 11)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(74, 15)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = " :تامین کننده"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(475, 395)
        Me.Label15.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(74, 21)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "بارکد"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'printingSystem1
        '
        Me.printingSystem1.ExportOptions.Xlsx.RasterizationResolution = 100
        Me.printingSystem1.ExportOptions.Xlsx.RightToLeftDocument = DevExpress.Utils.DefaultBoolean.[False]
        '
        'frmBatch
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(961, 430)
        Me.Controls.Add(Me.SplitMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف سري ساخت"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.GoodCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.opnDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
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
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
