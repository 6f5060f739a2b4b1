Namespace RP
Partial Class frmDocumentRecodring
	Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentRecodring))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdNew = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.txtTemp = New System.Windows.Forms.TextBox()
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.Frame2 = New DevExpress.XtraEditors.GroupControl()
		Me.TglDocType = New DevExpress.XtraEditors.ToggleSwitch()
		Me.txtDocOpCode = New System.Windows.Forms.TextBox()
		Me.cmbDocStatus = New System.Windows.Forms.ComboBox()
		Me.txtUserName = New System.Windows.Forms.TextBox()
		Me.TotalDocNo = New System.Windows.Forms.TextBox()
		Me.AlDocNo = New System.Windows.Forms.TextBox()
		Me.TempDocNo = New System.Windows.Forms.TextBox()
		Me.DocDesc = New System.Windows.Forms.TextBox()
		Me.FinancYear = New System.Windows.Forms.TextBox()
		Me.dtpLogin = New System.Windows.Forms.MaskedTextBox()
		Me.txtSysDesc = New System.Windows.Forms.TextBox()
		Me.lblDocStatus = New System.Windows.Forms.Label()
		Me.Line1 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtWaitMsg = New System.Windows.Forms.TextBox()
		Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
		Me.sep = New System.Windows.Forms.ToolStripSeparator()
		Me.TExit = New System.Windows.Forms.ToolStripButton()
		Me.Seperate1 = New System.Windows.Forms.ToolStripSeparator()
		Me.Issu = New System.Windows.Forms.ToolStripButton()
		Me.Del = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripSeparator()
		Me.TLoad = New System.Windows.Forms.ToolStripButton()
		Me.PreSave = New System.Windows.Forms.ToolStripButton()
		Me.SaveAs = New System.Windows.Forms.ToolStripButton()
		Me.MultiSaveAs = New System.Windows.Forms.ToolStripButton()
		Me.TlbPreDocMan = New System.Windows.Forms.ToolStripButton()
		Me.MyIssu = New System.Windows.Forms.ToolStripButton()
		Me.dsd = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.CmdAllDocsGrid = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.CmdDocChanges = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.CmdRmvFilter = New System.Windows.Forms.ToolStripButton()
		Me.cmdMoveFilter = New System.Windows.Forms.ToolStripButton()
		Me.SSCommand1 = New System.Windows.Forms.ToolStripButton()
		Me.label10 = New System.Windows.Forms.ToolStripTextBox()
		Me.SSCommand2 = New System.Windows.Forms.ToolStripButton()
		Me.Frame3 = New DevExpress.XtraEditors.GroupControl()
		Me.txtDetailCode1 = New Telerik.WinControls.UI.RadAutoCompleteBox()
		Me.SumDebtPrice = New System.Windows.Forms.TextBox()
		Me.SumCredPrice = New System.Windows.Forms.TextBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Remain = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame1 = New DevExpress.XtraEditors.GroupControl()
		Me.Frame5 = New DevExpress.XtraEditors.GroupControl()
		Me.CodeDropDown = New C1.Win.C1Input.C1DropDownControl()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.lblDetailCode3 = New C1.Win.C1Input.C1DropDownControl()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.LblCost = New C1.Win.C1Input.C1DropDownControl()
		Me.LblDet = New C1.Win.C1Input.C1DropDownControl()
		Me.LblAst = New C1.Win.C1Input.C1DropDownControl()
		Me.LblKol = New C1.Win.C1Input.C1DropDownControl()
		Me.AccDesc = New System.Windows.Forms.Label()
		Me.Astdropdown = New C1.Win.C1Input.C1DropDownControl()
		Me.crsDocAnalyz = New AxCrystal.AxCrystalReport()
		Me.Report1 = New AxCrystal.AxCrystalReport()
		Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.Cmbcostcenter = New Telerik.WinControls.UI.RadAutoCompleteBox()
		Me.MenuDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MnuAddRow = New System.Windows.Forms.ToolStripMenuItem()
		Me.MnuCopy = New System.Windows.Forms.ToolStripMenuItem()
		Me.MnuPaste = New System.Windows.Forms.ToolStripMenuItem()
		Me.MnuCut = New System.Windows.Forms.ToolStripMenuItem()
		Me.MnuDel = New System.Windows.Forms.ToolStripMenuItem()
		Me.MnuUp = New System.Windows.Forms.ToolStripMenuItem()
		Me.MnuDown = New System.Windows.Forms.ToolStripMenuItem()
		CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame2.SuspendLayout()
		CType(Me.TglDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Toolbar1.SuspendLayout()
		CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		CType(Me.txtDetailCode1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame1.SuspendLayout()
		CType(Me.Frame5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame5.SuspendLayout()
		CType(Me.CodeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDetailCode3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LblCost, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LblDet, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LblAst, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LblKol, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Astdropdown, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.crsDocAnalyz, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cmbcostcenter, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MenuDoc.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdNew
		'
		Me.cmdNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
		Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNew.Enabled = False
		Me.cmdNew.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
		Me.cmdNew.Location = New System.Drawing.Point(8, 7)
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdNew.Size = New System.Drawing.Size(48, 31)
		Me.cmdNew.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.cmdNew, "جديد")
		Me.cmdNew.UseVisualStyleBackColor = False
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Enabled = False
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.Location = New System.Drawing.Point(71, 6)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdSave.Size = New System.Drawing.Size(48, 31)
		Me.cmdSave.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(8, 56)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdExit.Size = New System.Drawing.Size(41, 12)
		Me.cmdExit.TabIndex = 7
		Me.cmdExit.TabStop = False
		Me.cmdExit.Text = "خروج"
		Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'txtTemp
		'
		Me.txtTemp.AcceptsReturn = True
		Me.txtTemp.BackColor = System.Drawing.Color.Ivory
		Me.txtTemp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTemp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTemp.Location = New System.Drawing.Point(475, 193)
		Me.txtTemp.MaxLength = 0
		Me.txtTemp.Name = "txtTemp"
		Me.txtTemp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtTemp.Size = New System.Drawing.Size(81, 21)
		Me.txtTemp.TabIndex = 33
		Me.txtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtTemp.Visible = False
		'
		'ImageList1
		'
		Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
		Me.ImageList1.Tag = "No"
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		'
		'Frame2
		'
		Me.Frame2.Appearance.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Appearance.Options.UseBackColor = True
		Me.Frame2.Appearance.Options.UseForeColor = True
		Me.Frame2.Controls.Add(Me.TglDocType)
		Me.Frame2.Controls.Add(Me.txtDocOpCode)
		Me.Frame2.Controls.Add(Me.cmbDocStatus)
		Me.Frame2.Controls.Add(Me.txtUserName)
		Me.Frame2.Controls.Add(Me.TotalDocNo)
		Me.Frame2.Controls.Add(Me.AlDocNo)
		Me.Frame2.Controls.Add(Me.TempDocNo)
		Me.Frame2.Controls.Add(Me.DocDesc)
		Me.Frame2.Controls.Add(Me.FinancYear)
		Me.Frame2.Controls.Add(Me.dtpLogin)
		Me.Frame2.Controls.Add(Me.txtSysDesc)
		Me.Frame2.Controls.Add(Me.lblDocStatus)
		Me.Frame2.Controls.Add(Me.Line1)
		Me.Frame2.Controls.Add(Me.Label7)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Location = New System.Drawing.Point(3, 28)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.ShowCaption = False
		Me.Frame2.Size = New System.Drawing.Size(1130, 84)
		Me.Frame2.TabIndex = 6
		Me.Frame2.UseDisabledStatePainter = False
		'
		'TglDocType
		'
		Me.TglDocType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TglDocType.AutoSizeInLayoutControl = True
		Me.TglDocType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.TglDocType.Location = New System.Drawing.Point(5, 27)
		Me.TglDocType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.TglDocType.Name = "TglDocType"
		Me.TglDocType.Properties.Appearance.ForeColor = System.Drawing.Color.Red
		Me.TglDocType.Properties.Appearance.Options.UseForeColor = True
		Me.TglDocType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
		Me.TglDocType.Properties.OffText = "حرکت براساس شماره موقت"
		Me.TglDocType.Properties.OnText = "حرکت براساس شماره دائم"
		Me.TglDocType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TglDocType.Size = New System.Drawing.Size(216, 26)
		Me.TglDocType.TabIndex = 43
		'
		'txtDocOpCode
		'
		Me.txtDocOpCode.AcceptsReturn = True
		Me.txtDocOpCode.BackColor = System.Drawing.Color.Ivory
		Me.txtDocOpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtDocOpCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDocOpCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtDocOpCode.ForeColor = System.Drawing.Color.Blue
		Me.txtDocOpCode.Location = New System.Drawing.Point(5, 5)
		Me.txtDocOpCode.MaxLength = 30
		Me.txtDocOpCode.Name = "txtDocOpCode"
		Me.txtDocOpCode.ReadOnly = True
		Me.txtDocOpCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtDocOpCode.Size = New System.Drawing.Size(352, 21)
		Me.txtDocOpCode.TabIndex = 41
		Me.txtDocOpCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmbDocStatus
		'
		Me.cmbDocStatus.BackColor = System.Drawing.Color.Ivory
		Me.cmbDocStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbDocStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDocStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmbDocStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmbDocStatus.ForeColor = System.Drawing.Color.Blue
		Me.cmbDocStatus.Items.AddRange(New Object(){"بررسي نشده", "تاييد نشده ", "تاييد شده"})
		Me.cmbDocStatus.Location = New System.Drawing.Point(9, 57)
		Me.cmbDocStatus.Name = "cmbDocStatus"
		Me.cmbDocStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmbDocStatus.Size = New System.Drawing.Size(224, 22)
		Me.cmbDocStatus.TabIndex = 29
		Me.cmbDocStatus.TabStop = False
		Me.cmbDocStatus.Visible = False
		'
		'txtUserName
		'
		Me.txtUserName.AcceptsReturn = True
		Me.txtUserName.BackColor = System.Drawing.Color.Ivory
		Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtUserName.ForeColor = System.Drawing.Color.Blue
		Me.txtUserName.Location = New System.Drawing.Point(363, 4)
		Me.txtUserName.MaxLength = 30
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.ReadOnly = True
		Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtUserName.Size = New System.Drawing.Size(150, 21)
		Me.txtUserName.TabIndex = 28
		Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TotalDocNo
		'
		Me.TotalDocNo.AcceptsReturn = True
		Me.TotalDocNo.BackColor = System.Drawing.Color.Ivory
		Me.TotalDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TotalDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TotalDocNo.Enabled = False
		Me.TotalDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.TotalDocNo.ForeColor = System.Drawing.Color.Blue
		Me.TotalDocNo.Location = New System.Drawing.Point(736, 4)
		Me.TotalDocNo.MaxLength = 5
		Me.TotalDocNo.Name = "TotalDocNo"
		Me.TotalDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TotalDocNo.Size = New System.Drawing.Size(41, 21)
		Me.TotalDocNo.TabIndex = 11
		Me.TotalDocNo.Text = "ندارد"
		Me.TotalDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'AlDocNo
		'
		Me.AlDocNo.AcceptsReturn = True
		Me.AlDocNo.BackColor = System.Drawing.Color.Ivory
		Me.AlDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.AlDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AlDocNo.Enabled = False
		Me.AlDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AlDocNo.ForeColor = System.Drawing.Color.Blue
		Me.AlDocNo.Location = New System.Drawing.Point(851, 4)
		Me.AlDocNo.MaxLength = 5
		Me.AlDocNo.Name = "AlDocNo"
		Me.AlDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AlDocNo.Size = New System.Drawing.Size(57, 21)
		Me.AlDocNo.TabIndex = 10
		Me.AlDocNo.Text = "ندارد"
		Me.AlDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TempDocNo
		'
		Me.TempDocNo.AcceptsReturn = True
		Me.TempDocNo.BackColor = System.Drawing.Color.Ivory
		Me.TempDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TempDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TempDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.TempDocNo.ForeColor = System.Drawing.Color.Black
		Me.TempDocNo.Location = New System.Drawing.Point(952, 32)
		Me.TempDocNo.MaxLength = 7
		Me.TempDocNo.Name = "TempDocNo"
		Me.TempDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TempDocNo.Size = New System.Drawing.Size(93, 21)
		Me.TempDocNo.TabIndex = 0
		Me.TempDocNo.Text = "جديد"
		Me.TempDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'DocDesc
		'
		Me.DocDesc.AcceptsReturn = True
		Me.DocDesc.BackColor = System.Drawing.Color.Ivory
		Me.DocDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DocDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DocDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DocDesc.ForeColor = System.Drawing.Color.Black
		Me.DocDesc.Location = New System.Drawing.Point(311, 58)
		Me.DocDesc.MaxLength = 100
		Me.DocDesc.Name = "DocDesc"
		Me.DocDesc.ReadOnly = True
		Me.DocDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DocDesc.Size = New System.Drawing.Size(734, 21)
		Me.DocDesc.TabIndex = 2
		Me.DocDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'FinancYear
		'
		Me.FinancYear.AcceptsReturn = True
		Me.FinancYear.BackColor = System.Drawing.Color.Ivory
		Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FinancYear.ForeColor = System.Drawing.Color.Black
		Me.FinancYear.Location = New System.Drawing.Point(983, 5)
		Me.FinancYear.MaxLength = 4
		Me.FinancYear.Name = "FinancYear"
		Me.FinancYear.ReadOnly = True
		Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FinancYear.Size = New System.Drawing.Size(62, 21)
		Me.FinancYear.TabIndex = 8
		Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'dtpLogin
		'
		Me.dtpLogin.AllowPromptAsInput = False
		Me.dtpLogin.BackColor = System.Drawing.Color.Ivory
		Me.dtpLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.dtpLogin.Enabled = False
		Me.dtpLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.dtpLogin.ForeColor = System.Drawing.Color.Black
		Me.dtpLogin.Location = New System.Drawing.Point(465, 32)
		Me.dtpLogin.Mask = "####/##/##"
		Me.dtpLogin.Name = "dtpLogin"
		Me.dtpLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.dtpLogin.Size = New System.Drawing.Size(74, 21)
		Me.dtpLogin.TabIndex = 1
		Me.dtpLogin.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'txtSysDesc
		'
		Me.txtSysDesc.AcceptsReturn = True
		Me.txtSysDesc.BackColor = System.Drawing.Color.Ivory
		Me.txtSysDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSysDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSysDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtSysDesc.ForeColor = System.Drawing.Color.Blue
		Me.txtSysDesc.Location = New System.Drawing.Point(519, 4)
		Me.txtSysDesc.MaxLength = 30
		Me.txtSysDesc.Name = "txtSysDesc"
		Me.txtSysDesc.ReadOnly = True
		Me.txtSysDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtSysDesc.Size = New System.Drawing.Size(144, 21)
		Me.txtSysDesc.TabIndex = 9
		Me.txtSysDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblDocStatus
		'
		Me.lblDocStatus.AutoSize = True
		Me.lblDocStatus.BackColor = System.Drawing.Color.Transparent
		Me.lblDocStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDocStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblDocStatus.ForeColor = System.Drawing.Color.Red
		Me.lblDocStatus.Location = New System.Drawing.Point(239, 60)
		Me.lblDocStatus.Name = "lblDocStatus"
		Me.lblDocStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblDocStatus.Size = New System.Drawing.Size(57, 14)
		Me.lblDocStatus.TabIndex = 30
		Me.lblDocStatus.Text = "وضعيت سند :"
		Me.lblDocStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblDocStatus.Visible = False
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.SystemColors.Window
		Me.Line1.Location = New System.Drawing.Point(171, 27)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(955, 1)
		Me.Line1.TabIndex = 39
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(785, 8)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(60, 13)
		Me.Label7.TabIndex = 18
		Me.Label7.Text = ": شماره كل"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(914, 8)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(63, 13)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = ":شماره دائم"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(1051, 34)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(68, 13)
		Me.Label6.TabIndex = 16
		Me.Label6.Text = ": شماره سند"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(669, 7)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(61, 13)
		Me.Label4.TabIndex = 15
		Me.Label4.Text = ": ثبت كننده "
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(1051, 60)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(61, 13)
		Me.Label3.TabIndex = 14
		Me.Label3.Text = ": شرح سند"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(1051, 7)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(51, 14)
		Me.Label1.TabIndex = 13
		Me.Label1.Text = ": سال مالي "
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(545, 34)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(65, 13)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = ": تاريخ سند  "
		'
		'txtWaitMsg
		'
		Me.txtWaitMsg.AcceptsReturn = True
		Me.txtWaitMsg.BackColor = System.Drawing.Color.Yellow
		Me.txtWaitMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtWaitMsg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWaitMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtWaitMsg.ForeColor = System.Drawing.Color.Red
		Me.txtWaitMsg.Location = New System.Drawing.Point(225, 105)
		Me.txtWaitMsg.MaxLength = 100
		Me.txtWaitMsg.Name = "txtWaitMsg"
		Me.txtWaitMsg.ReadOnly = True
		Me.txtWaitMsg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtWaitMsg.Size = New System.Drawing.Size(346, 21)
		Me.txtWaitMsg.TabIndex = 41
		Me.txtWaitMsg.TabStop = False
		Me.txtWaitMsg.Text = " اين حساب تفصيل براي اولين بار با اين حساب معين مرتبط ميگردد"
		Me.txtWaitMsg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtWaitMsg.Visible = False
		'
		'Toolbar1
		'
		Me.Toolbar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Toolbar1.AutoSize = False
		Me.Toolbar1.BackColor = System.Drawing.Color.Tan
		Me.Toolbar1.CanOverflow = False
		Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.None
		Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.Toolbar1.ImageList = Me.ImageList1
		Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me.sep, Me.TExit, Me.Seperate1, Me.Issu, Me.Del, Me._Toolbar1_Button6, Me.TLoad, Me.PreSave, Me.SaveAs, Me.MultiSaveAs, Me.TlbPreDocMan, Me.MyIssu, Me.dsd, Me.ToolStripSeparator3, Me.CmdAllDocsGrid, Me.ToolStripSeparator2, Me.CmdDocChanges, Me.ToolStripSeparator1, Me.CmdRmvFilter, Me.cmdMoveFilter, Me.SSCommand1, Me.label10, Me.SSCommand2})
		Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Toolbar1.Size = New System.Drawing.Size(1137, 29)
		Me.Toolbar1.Stretch = True
		Me.Toolbar1.TabIndex = 27
		'
		'sep
		'
		Me.sep.AutoSize = False
		Me.sep.Name = "sep"
		Me.sep.Size = New System.Drawing.Size(10, 26)
		'
		'TExit
		'
		Me.TExit.AutoSize = False
		Me.TExit.Image = CType(resources.GetObject("TExit.Image"), System.Drawing.Image)
		Me.TExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TExit.Name = "TExit"
		Me.TExit.Size = New System.Drawing.Size(52, 26)
		Me.TExit.ToolTipText = "خروج"
		'
		'Seperate1
		'
		Me.Seperate1.AutoSize = False
		Me.Seperate1.Name = "Seperate1"
		Me.Seperate1.Size = New System.Drawing.Size(10, 26)
		'
		'Issu
		'
		Me.Issu.AutoSize = False
		Me.Issu.Enabled = False
		Me.Issu.Image = CType(resources.GetObject("Issu.Image"), System.Drawing.Image)
		Me.Issu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Issu.Name = "Issu"
		Me.Issu.Size = New System.Drawing.Size(52, 26)
		Me.Issu.ToolTipText = "چاپ"
		'
		'Del
		'
		Me.Del.AutoSize = False
		Me.Del.Enabled = False
		Me.Del.Image = CType(resources.GetObject("Del.Image"), System.Drawing.Image)
		Me.Del.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Del.Name = "Del"
		Me.Del.Size = New System.Drawing.Size(52, 26)
		Me.Del.ToolTipText = "حذف"
		'
		'_Toolbar1_Button6
		'
		Me._Toolbar1_Button6.AutoSize = False
		Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
		Me._Toolbar1_Button6.Size = New System.Drawing.Size(10, 26)
		'
		'TLoad
		'
		Me.TLoad.AutoSize = False
		Me.TLoad.Image = CType(resources.GetObject("TLoad.Image"), System.Drawing.Image)
		Me.TLoad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TLoad.Name = "TLoad"
		Me.TLoad.Size = New System.Drawing.Size(52, 26)
		Me.TLoad.ToolTipText = "بازيابي پيش نویس"
		'
		'PreSave
		'
		Me.PreSave.AutoSize = False
		Me.PreSave.Enabled = False
		Me.PreSave.Image = CType(resources.GetObject("PreSave.Image"), System.Drawing.Image)
		Me.PreSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.PreSave.Name = "PreSave"
		Me.PreSave.Size = New System.Drawing.Size(52, 26)
		Me.PreSave.ToolTipText = "ثبت پيش نويس"
		'
		'SaveAs
		'
		Me.SaveAs.AutoSize = False
		Me.SaveAs.Enabled = False
		Me.SaveAs.Image = CType(resources.GetObject("SaveAs.Image"), System.Drawing.Image)
		Me.SaveAs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.SaveAs.Name = "SaveAs"
		Me.SaveAs.Size = New System.Drawing.Size(52, 26)
		Me.SaveAs.ToolTipText = "ثبت سند مشابه"
		'
		'MultiSaveAs
		'
		Me.MultiSaveAs.AutoSize = False
		Me.MultiSaveAs.Enabled = False
		Me.MultiSaveAs.Image = CType(resources.GetObject("MultiSaveAs.Image"), System.Drawing.Image)
		Me.MultiSaveAs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.MultiSaveAs.Name = "MultiSaveAs"
		Me.MultiSaveAs.Size = New System.Drawing.Size(52, 26)
		Me.MultiSaveAs.ToolTipText = "ثبت سند مشابه انتخابی"
		'
		'TlbPreDocMan
		'
		Me.TlbPreDocMan.AutoSize = False
		Me.TlbPreDocMan.Image = CType(resources.GetObject("TlbPreDocMan.Image"), System.Drawing.Image)
		Me.TlbPreDocMan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPreDocMan.Name = "TlbPreDocMan"
		Me.TlbPreDocMan.Size = New System.Drawing.Size(52, 26)
		Me.TlbPreDocMan.ToolTipText = "مدیریت پیش نویس"
		'
		'MyIssu
		'
		Me.MyIssu.AutoSize = False
		Me.MyIssu.Enabled = False
		Me.MyIssu.Image = CType(resources.GetObject("MyIssu.Image"), System.Drawing.Image)
		Me.MyIssu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.MyIssu.Name = "MyIssu"
		Me.MyIssu.Size = New System.Drawing.Size(52, 26)
		Me.MyIssu.ToolTipText = "چاپ سه ستوني اختصاصي"
		'
		'dsd
		'
		Me.dsd.AutoSize = False
		Me.dsd.Image = CType(resources.GetObject("dsd.Image"), System.Drawing.Image)
		Me.dsd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.dsd.Name = "dsd"
		Me.dsd.Size = New System.Drawing.Size(52, 26)
		Me.dsd.ToolTipText = "اصلاح"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 29)
		'
		'CmdAllDocsGrid
		'
		Me.CmdAllDocsGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.CmdAllDocsGrid.Image = CType(resources.GetObject("CmdAllDocsGrid.Image"), System.Drawing.Image)
		Me.CmdAllDocsGrid.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.CmdAllDocsGrid.Name = "CmdAllDocsGrid"
		Me.CmdAllDocsGrid.Size = New System.Drawing.Size(23, 26)
		Me.CmdAllDocsGrid.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
		Me.CmdAllDocsGrid.ToolTipText = "نمایش تمامی اسناد"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
		'
		'CmdDocChanges
		'
		Me.CmdDocChanges.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.CmdDocChanges.Image = CType(resources.GetObject("CmdDocChanges.Image"), System.Drawing.Image)
		Me.CmdDocChanges.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.CmdDocChanges.Name = "CmdDocChanges"
		Me.CmdDocChanges.Size = New System.Drawing.Size(23, 26)
		Me.CmdDocChanges.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
		'
		'CmdRmvFilter
		'
		Me.CmdRmvFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.CmdRmvFilter.Image = CType(resources.GetObject("CmdRmvFilter.Image"), System.Drawing.Image)
		Me.CmdRmvFilter.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.CmdRmvFilter.Name = "CmdRmvFilter"
		Me.CmdRmvFilter.Size = New System.Drawing.Size(23, 26)
		Me.CmdRmvFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
		Me.CmdRmvFilter.ToolTipText = "حذف فیلتر"
		'
		'cmdMoveFilter
		'
		Me.cmdMoveFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.cmdMoveFilter.Image = CType(resources.GetObject("cmdMoveFilter.Image"), System.Drawing.Image)
		Me.cmdMoveFilter.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdMoveFilter.Name = "cmdMoveFilter"
		Me.cmdMoveFilter.Size = New System.Drawing.Size(23, 26)
		Me.cmdMoveFilter.Text = "ToolStripButton1"
		Me.cmdMoveFilter.ToolTipText = "اعمال فیلتر"
		'
		'SSCommand1
		'
		Me.SSCommand1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SSCommand1.Image = CType(resources.GetObject("SSCommand1.Image"), System.Drawing.Image)
		Me.SSCommand1.Name = "SSCommand1"
		Me.SSCommand1.RightToLeftAutoMirrorImage = True
		Me.SSCommand1.Size = New System.Drawing.Size(23, 26)
		Me.SSCommand1.Text = "Move previous"
		Me.SSCommand1.ToolTipText = "قبلی"
		'
		'label10
		'
		Me.label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.label10.Margin = New System.Windows.Forms.Padding(3)
		Me.label10.Name = "label10"
		Me.label10.Size = New System.Drawing.Size(100, 23)
		Me.label10.Text = "حركت روي‌اسناد"
		Me.label10.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'SSCommand2
		'
		Me.SSCommand2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SSCommand2.Image = CType(resources.GetObject("SSCommand2.Image"), System.Drawing.Image)
		Me.SSCommand2.Name = "SSCommand2"
		Me.SSCommand2.RightToLeftAutoMirrorImage = True
		Me.SSCommand2.Size = New System.Drawing.Size(23, 26)
		Me.SSCommand2.Text = "Move next"
		Me.SSCommand2.ToolTipText = "بعدی"
		'
		'Frame3
		'
		Me.Frame3.Appearance.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Appearance.Options.UseBackColor = True
		Me.Frame3.Appearance.Options.UseForeColor = True
		Me.Frame3.Controls.Add(Me.SumDebtPrice)
		Me.Frame3.Controls.Add(Me.SumCredPrice)
		Me.Frame3.Controls.Add(Me.Label9)
		Me.Frame3.Controls.Add(Me.Remain)
		Me.Frame3.Controls.Add(Me.Label8)
		Me.Frame3.Enabled = False
		Me.Frame3.Location = New System.Drawing.Point(0, 470)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame3.ShowCaption = False
		Me.Frame3.Size = New System.Drawing.Size(1130, 31)
		Me.Frame3.TabIndex = 19
		Me.Frame3.UseDisabledStatePainter = False
		'
		'txtDetailCode1
		'
		Me.txtDetailCode1.AcceptsReturn = True
		Me.txtDetailCode1.AcceptsTab = True
		Me.txtDetailCode1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDetailCode1.AutoCompleteDisplayMember = "DetailCode"
		Me.txtDetailCode1.AutoCompleteValueMember = "DetailCode"
		Me.txtDetailCode1.AutoScroll = True
		Me.txtDetailCode1.BackColor = System.Drawing.Color.Ivory
		Me.txtDetailCode1.Delimiter = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtDetailCode1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtDetailCode1.Location = New System.Drawing.Point(591, 516)
		Me.txtDetailCode1.Margin = New System.Windows.Forms.Padding(6)
		Me.txtDetailCode1.MinimumSize = New System.Drawing.Size(240, 29)
		Me.txtDetailCode1.Name = "txtDetailCode1"
		Me.txtDetailCode1.NullText = " "
		Me.txtDetailCode1.RootElement.MinSize = New System.Drawing.Size(240, 29)
		Me.txtDetailCode1.Size = New System.Drawing.Size(240, 29)
		Me.txtDetailCode1.TabIndex = 55
		Me.txtDetailCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SumDebtPrice
		'
		Me.SumDebtPrice.AcceptsReturn = True
		Me.SumDebtPrice.BackColor = System.Drawing.Color.Ivory
		Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SumDebtPrice.ForeColor = System.Drawing.Color.Blue
		Me.SumDebtPrice.Location = New System.Drawing.Point(366, 5)
		Me.SumDebtPrice.MaxLength = 0
		Me.SumDebtPrice.Name = "SumDebtPrice"
		Me.SumDebtPrice.ReadOnly = True
		Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumDebtPrice.Size = New System.Drawing.Size(118, 21)
		Me.SumDebtPrice.TabIndex = 20
		Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SumCredPrice
		'
		Me.SumCredPrice.AcceptsReturn = True
		Me.SumCredPrice.BackColor = System.Drawing.Color.Ivory
		Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SumCredPrice.ForeColor = System.Drawing.Color.Blue
		Me.SumCredPrice.Location = New System.Drawing.Point(242, 5)
		Me.SumCredPrice.MaxLength = 0
		Me.SumCredPrice.Name = "SumCredPrice"
		Me.SumCredPrice.ReadOnly = True
		Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumCredPrice.Size = New System.Drawing.Size(118, 21)
		Me.SumCredPrice.TabIndex = 21
		Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(165, 8)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(32, 14)
		Me.Label9.TabIndex = 25
		Me.Label9.Text = ": مانده"
		'
		'Remain
		'
		Me.Remain.AcceptsReturn = True
		Me.Remain.BackColor = System.Drawing.Color.Ivory
		Me.Remain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Remain.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Remain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Remain.ForeColor = System.Drawing.Color.Red
		Me.Remain.Location = New System.Drawing.Point(41, 6)
		Me.Remain.MaxLength = 0
		Me.Remain.Name = "Remain"
		Me.Remain.ReadOnly = True
		Me.Remain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Remain.Size = New System.Drawing.Size(118, 21)
		Me.Remain.TabIndex = 22
		Me.Remain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(586, 8)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(29, 14)
		Me.Label8.TabIndex = 24
		Me.Label8.Text = ": جمع"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 10000
		'
		'Frame1
		'
		Me.Frame1.Appearance.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Appearance.Options.UseBackColor = True
		Me.Frame1.Appearance.Options.UseForeColor = True
		Me.Frame1.Controls.Add(Me.cmdNew)
		Me.Frame1.Controls.Add(Me.cmdSave)
		Me.Frame1.Controls.Add(Me.cmdExit)
		Me.Frame1.Location = New System.Drawing.Point(0, 507)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.ShowCaption = False
		Me.Frame1.Size = New System.Drawing.Size(128, 40)
		Me.Frame1.TabIndex = 3
		Me.Frame1.UseDisabledStatePainter = False
		'
		'Frame5
		'
		Me.Frame5.Appearance.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Appearance.Options.UseBackColor = True
		Me.Frame5.Appearance.Options.UseForeColor = True
		Me.Frame5.Controls.Add(Me.Label15)
		Me.Frame5.Controls.Add(Me.lblDetailCode3)
		Me.Frame5.Controls.Add(Me.Label14)
		Me.Frame5.Controls.Add(Me.Label13)
		Me.Frame5.Controls.Add(Me.Label12)
		Me.Frame5.Controls.Add(Me.Label11)
		Me.Frame5.Controls.Add(Me.LblCost)
		Me.Frame5.Controls.Add(Me.LblDet)
		Me.Frame5.Controls.Add(Me.LblAst)
		Me.Frame5.Controls.Add(Me.LblKol)
		Me.Frame5.Controls.Add(Me.AccDesc)
		Me.Frame5.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Frame5.Location = New System.Drawing.Point(0, 554)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame5.ShowCaption = False
		Me.Frame5.Size = New System.Drawing.Size(1137, 40)
		Me.Frame5.TabIndex = 23
		Me.Frame5.UseDisabledStatePainter = False
		'
		'CodeDropDown
		'
		Me.CodeDropDown.BackColor = System.Drawing.Color.Ivory
		Me.CodeDropDown.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
		Me.CodeDropDown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CodeDropDown.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.CodeDropDown.Location = New System.Drawing.Point(366, 516)
		Me.CodeDropDown.Name = "CodeDropDown"
		Me.CodeDropDown.Size = New System.Drawing.Size(185, 19)
		Me.CodeDropDown.TabIndex = 54
		Me.CodeDropDown.TabStop = False
		Me.CodeDropDown.Tag = Nothing
		Me.CodeDropDown.Visible = False
		Me.CodeDropDown.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Location = New System.Drawing.Point(174, 15)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(63, 13)
		Me.Label15.TabIndex = 50
		Me.Label15.Text = "تفصیل سوم"
		'
		'lblDetailCode3
		'
		Me.lblDetailCode3.BackColor = System.Drawing.Color.Ivory
		Me.lblDetailCode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblDetailCode3.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.lblDetailCode3.Label = Me.Label15
		Me.lblDetailCode3.Location = New System.Drawing.Point(3, 13)
		Me.lblDetailCode3.Name = "lblDetailCode3"
		Me.lblDetailCode3.Size = New System.Drawing.Size(166, 19)
		Me.lblDetailCode3.TabIndex = 49
		Me.lblDetailCode3.TabStop = False
		Me.lblDetailCode3.Tag = Nothing
		Me.lblDetailCode3.Value = ""
		Me.lblDetailCode3.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.Modal
		Me.lblDetailCode3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Location = New System.Drawing.Point(411, 15)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(40, 13)
		Me.Label14.TabIndex = 48
		Me.Label14.Text = "تفصیل "
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Location = New System.Drawing.Point(629, 15)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(59, 13)
		Me.Label13.TabIndex = 48
		Me.Label13.Text = "مرکزفعالیت"
		'
		'Label12
		'
		Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Location = New System.Drawing.Point(877, 15)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(31, 13)
		Me.Label12.TabIndex = 47
		Me.Label12.Text = "معین"
		'
		'Label11
		'
		Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Location = New System.Drawing.Point(1100, 15)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(20, 13)
		Me.Label11.TabIndex = 47
		Me.Label11.Text = "کل"
		'
		'LblCost
		'
		Me.LblCost.BackColor = System.Drawing.Color.Ivory
		Me.LblCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblCost.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.LblCost.Location = New System.Drawing.Point(457, 13)
		Me.LblCost.Name = "LblCost"
		Me.LblCost.Size = New System.Drawing.Size(166, 19)
		Me.LblCost.TabIndex = 46
		Me.LblCost.TabStop = False
		Me.LblCost.Tag = Nothing
		Me.LblCost.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.Modal
		Me.LblCost.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
		'
		'LblDet
		'
		Me.LblDet.BackColor = System.Drawing.Color.Ivory
		Me.LblDet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblDet.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.LblDet.Location = New System.Drawing.Point(242, 13)
		Me.LblDet.Name = "LblDet"
		Me.LblDet.Size = New System.Drawing.Size(166, 19)
		Me.LblDet.TabIndex = 45
		Me.LblDet.TabStop = False
		Me.LblDet.Tag = Nothing
		Me.LblDet.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.Modal
		Me.LblDet.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
		'
		'LblAst
		'
		Me.LblAst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblAst.BackColor = System.Drawing.Color.Ivory
		Me.LblAst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblAst.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.LblAst.Location = New System.Drawing.Point(705, 13)
		Me.LblAst.Name = "LblAst"
		Me.LblAst.Size = New System.Drawing.Size(166, 19)
		Me.LblAst.TabIndex = 44
		Me.LblAst.TabStop = False
		Me.LblAst.Tag = Nothing
		Me.LblAst.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.Modal
		Me.LblAst.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
		'
		'LblKol
		'
		Me.LblKol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblKol.BackColor = System.Drawing.Color.Ivory
		Me.LblKol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblKol.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.LblKol.Location = New System.Drawing.Point(928, 13)
		Me.LblKol.Name = "LblKol"
		Me.LblKol.Size = New System.Drawing.Size(166, 19)
		Me.LblKol.TabIndex = 43
		Me.LblKol.TabStop = False
		Me.LblKol.Tag = Nothing
		Me.LblKol.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.Modal
		Me.LblKol.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
		'
		'AccDesc
		'
		Me.AccDesc.AutoSize = True
		Me.AccDesc.BackColor = System.Drawing.SystemColors.Control
		Me.AccDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.AccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.AccDesc.Location = New System.Drawing.Point(8, -4)
		Me.AccDesc.Name = "AccDesc"
		Me.AccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.AccDesc.Size = New System.Drawing.Size(0, 13)
		Me.AccDesc.TabIndex = 26
		Me.AccDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AccDesc.Visible = False
		'
		'Astdropdown
		'
		Me.Astdropdown.BackColor = System.Drawing.Color.Ivory
		Me.Astdropdown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Astdropdown.ImagePadding = New System.Windows.Forms.Padding(0)
		Me.Astdropdown.Location = New System.Drawing.Point(168, 214)
		Me.Astdropdown.Name = "Astdropdown"
		Me.Astdropdown.Size = New System.Drawing.Size(200, 19)
		Me.Astdropdown.TabIndex = 42
		Me.Astdropdown.TabStop = False
		Me.Astdropdown.Tag = Nothing
		Me.Astdropdown.Visible = False
		Me.Astdropdown.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
		Me.Astdropdown.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
		'
		'crsDocAnalyz
		'
		Me.crsDocAnalyz.Enabled = True
		Me.crsDocAnalyz.Location = New System.Drawing.Point(390, 193)
		Me.crsDocAnalyz.Name = "crsDocAnalyz"
		Me.crsDocAnalyz.OcxState = CType(resources.GetObject("crsDocAnalyz.OcxState"), System.Windows.Forms.AxHost.State)
		Me.crsDocAnalyz.Size = New System.Drawing.Size(28, 28)
		Me.crsDocAnalyz.TabIndex = 40
		'
		'Report1
		'
		Me.Report1.Enabled = True
		Me.Report1.Location = New System.Drawing.Point(0, 0)
		Me.Report1.Name = "Report1"
		Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.Report1.Size = New System.Drawing.Size(28, 28)
		Me.Report1.TabIndex = 33
		'
		'fgList
		'
		Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.fgList.Cols = 23
		Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
		Me.fgList.DropMode = C1.Win.C1FlexGrid.DropModeEnum.Manual
		Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgList.Location = New System.Drawing.Point(3, 118)
		Me.fgList.Name = "fgList"
		Me.fgList.NodeClosedPicture = Nothing
		Me.fgList.NodeOpenPicture = Nothing
		Me.fgList.OutlineCol = -1
		Me.fgList.Rows = 2
		Me.fgList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
		Me.fgList.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
		Me.fgList.Size = New System.Drawing.Size(1130, 346)
		Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
		Me.fgList.TabBehavior = C1.Win.C1FlexGrid.Classic.TabBehaviorSettings.flexTabCells
		Me.fgList.TabIndex = 46
		Me.fgList.TreeColor = System.Drawing.Color.DarkGray
		Me.fgList.UseCompatibleTextRendering = False
		Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
		'
		'Cmbcostcenter
		'
		Me.Cmbcostcenter.AcceptsReturn = True
		Me.Cmbcostcenter.AcceptsTab = True
		Me.Cmbcostcenter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Cmbcostcenter.AutoCompleteDisplayMember = "CostCode"
		Me.Cmbcostcenter.AutoCompleteValueMember = "DetailCode"
		Me.Cmbcostcenter.AutoScroll = True
		Me.Cmbcostcenter.BackColor = System.Drawing.Color.Ivory
		Me.Cmbcostcenter.Delimiter = Global.Microsoft.VisualBasic.ChrW(0)
		Me.Cmbcostcenter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Cmbcostcenter.Location = New System.Drawing.Point(854, 518)
		Me.Cmbcostcenter.Margin = New System.Windows.Forms.Padding(6)
		Me.Cmbcostcenter.MinimumSize = New System.Drawing.Size(240, 29)
		Me.Cmbcostcenter.Name = "Cmbcostcenter"
		Me.Cmbcostcenter.NullText = " "
		Me.Cmbcostcenter.RootElement.MinSize = New System.Drawing.Size(240, 29)
		Me.Cmbcostcenter.Size = New System.Drawing.Size(240, 29)
		Me.Cmbcostcenter.TabIndex = 42
		'
		'MenuDoc
		'
		Me.MenuDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me.MnuAddRow, Me.MnuCopy, Me.MnuPaste, Me.MnuCut, Me.MnuDel, Me.MnuUp, Me.MnuDown})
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
		'frmDocumentRecodring
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1137, 594)
		Me.ControlBox = False
		Me.Controls.Add(Me.CodeDropDown)
		Me.Controls.Add(Me.txtDetailCode1)
		Me.Controls.Add(Me.txtWaitMsg)
		Me.Controls.Add(Me.Cmbcostcenter)
		Me.Controls.Add(Me.Astdropdown)
		Me.Controls.Add(Me.txtTemp)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.crsDocAnalyz)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Toolbar1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Report1)
		Me.Controls.Add(Me.fgList)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(17, 80)
		Me.LookAndFeel.SkinName = "Caramel"
		Me.LookAndFeel.UseDefaultLookAndFeel = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDocumentRecodring"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "صدور سند"
		CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		CType(Me.TglDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Toolbar1.ResumeLayout(False)
		Me.Toolbar1.PerformLayout()
		CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		CType(Me.txtDetailCode1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame1.ResumeLayout(False)
		CType(Me.Frame5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		CType(Me.CodeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDetailCode3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LblCost, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LblDet, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LblAst, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LblKol, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Astdropdown, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.crsDocAnalyz, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cmbcostcenter, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MenuDoc.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
End Namespace
