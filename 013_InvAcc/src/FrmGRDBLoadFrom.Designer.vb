<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGRDBLoadFrom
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
	Public WithEvents RecNo As System.Windows.Forms.TextBox
	Public WithEvents TlbExit As System.Windows.Forms.ToolStripButton
	Public WithEvents Tlbchap As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbChapForm As System.Windows.Forms.ToolStripButton
	Public WithEvents tlbMain As System.Windows.Forms.ToolStrip
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents TxtDescription As System.Windows.Forms.TextBox
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents TxtRdBaseNo As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents lblBackNo As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents TopFrame As System.Windows.Forms.GroupBox
	Public WithEvents Label As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGRDBLoadFrom))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.RecNo = New System.Windows.Forms.TextBox()
        Me.tlbMain = New System.Windows.Forms.ToolStrip()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TlbExit = New System.Windows.Forms.ToolStripButton()
        Me.Tlbchap = New System.Windows.Forms.ToolStripButton()
        Me.TlbChapForm = New System.Windows.Forms.ToolStripButton()
        Me.TopFrame = New System.Windows.Forms.GroupBox()
        Me.CmbRDBaseNoH = New System.Windows.Forms.ComboBox()
        Me.txtTypeDesc = New System.Windows.Forms.TextBox()
        Me.txtTypeNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbHadafTypeNo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkTaeid = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbGoodGroup = New System.Windows.Forms.ComboBox()
        Me.txtGCode = New System.Windows.Forms.TextBox()
        Me.CmbElat = New System.Windows.Forms.ComboBox()
        Me.adcBaseModSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MskToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDescription = New System.Windows.Forms.TextBox()
        Me.MskFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.TxtRdBaseNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblBackNo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.adcBaseTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gridDataSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tlbMain.SuspendLayout()
        Me.TopFrame.SuspendLayout()
        CType(Me.adcBaseModSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.adcBaseTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.Color.Ivory
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(176, 83)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOk.Size = New System.Drawing.Size(76, 37)
        Me.CmdOk.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.CmdOk, "تاييد")
        Me.CmdOk.UseVisualStyleBackColor = False
        Me.CmdOk.Visible = False
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.Color.Ivory
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(12, 82)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(76, 37)
        Me.CmdRet.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازیابی")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.Color.Ivory
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(94, 83)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(76, 37)
        Me.ExpExcel.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'RecNo
        '
        Me.RecNo.AcceptsReturn = True
        Me.RecNo.BackColor = System.Drawing.SystemColors.Window
        Me.RecNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RecNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RecNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RecNo.Location = New System.Drawing.Point(434, 93)
        Me.RecNo.MaxLength = 10
        Me.RecNo.Name = "RecNo"
        Me.RecNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecNo.Size = New System.Drawing.Size(65, 21)
        Me.RecNo.TabIndex = 31
        Me.RecNo.Text = "Dont Delet"
        Me.RecNo.Visible = False
        '
        'tlbMain
        '
        Me.tlbMain.ImageList = Me.ImageList1
        Me.tlbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbExit, Me.Tlbchap, Me.TlbChapForm})
        Me.tlbMain.Location = New System.Drawing.Point(0, 0)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tlbMain.Size = New System.Drawing.Size(1297, 25)
        Me.tlbMain.TabIndex = 16
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 20 - Me.ImageList1.Images.Count : Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "")
        Me.ImageList1.Images.SetKeyName(13, "")
        Me.ImageList1.Images.SetKeyName(14, "")
        Me.ImageList1.Images.SetKeyName(15, "")
        Me.ImageList1.Images.SetKeyName(16, "")
        Me.ImageList1.Images.SetKeyName(17, "")
        Me.ImageList1.Images.SetKeyName(18, "")
        Me.ImageList1.Images.SetKeyName(19, "")
        '
        'TlbExit
        '
        Me.TlbExit.AutoSize = False
        Me.TlbExit.Image = CType(resources.GetObject("TlbExit.Image"), System.Drawing.Image)
        Me.TlbExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbExit.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TlbExit.Name = "TlbExit"
        Me.TlbExit.Size = New System.Drawing.Size(44, 22)
        Me.TlbExit.ToolTipText = "خروج"
        '
        'Tlbchap
        '
        Me.Tlbchap.AutoSize = False
        Me.Tlbchap.Image = CType(resources.GetObject("Tlbchap.Image"), System.Drawing.Image)
        Me.Tlbchap.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tlbchap.Name = "Tlbchap"
        Me.Tlbchap.Size = New System.Drawing.Size(44, 22)
        Me.Tlbchap.ToolTipText = "نشان دادن  فيلتر مجوزها "
        '
        'TlbChapForm
        '
        Me.TlbChapForm.AutoSize = False
        Me.TlbChapForm.Image = CType(resources.GetObject("TlbChapForm.Image"), System.Drawing.Image)
        Me.TlbChapForm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbChapForm.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TlbChapForm.Name = "TlbChapForm"
        Me.TlbChapForm.Size = New System.Drawing.Size(44, 22)
        Me.TlbChapForm.ToolTipText = "چاپ"
        '
        'TopFrame
        '
        Me.TopFrame.BackColor = System.Drawing.SystemColors.Control
        Me.TopFrame.Controls.Add(Me.ExpExcel)
        Me.TopFrame.Controls.Add(Me.CmbRDBaseNoH)
        Me.TopFrame.Controls.Add(Me.txtTypeDesc)
        Me.TopFrame.Controls.Add(Me.txtTypeNo)
        Me.TopFrame.Controls.Add(Me.Label5)
        Me.TopFrame.Controls.Add(Me.CmbHadafTypeNo)
        Me.TopFrame.Controls.Add(Me.Label4)
        Me.TopFrame.Controls.Add(Me.CmdRet)
        Me.TopFrame.Controls.Add(Me.CmdOk)
        Me.TopFrame.Controls.Add(Me.RecNo)
        Me.TopFrame.Controls.Add(Me.ChkTaeid)
        Me.TopFrame.Controls.Add(Me.Label1)
        Me.TopFrame.Controls.Add(Me.cmbGoodGroup)
        Me.TopFrame.Controls.Add(Me.txtGCode)
        Me.TopFrame.Controls.Add(Me.CmbElat)
        Me.TopFrame.Controls.Add(Me.MskToDate)
        Me.TopFrame.Controls.Add(Me.Label2)
        Me.TopFrame.Controls.Add(Me.Label6)
        Me.TopFrame.Controls.Add(Me.TxtDescription)
        Me.TopFrame.Controls.Add(Me.MskFromDate)
        Me.TopFrame.Controls.Add(Me.txtFinancYear)
        Me.TopFrame.Controls.Add(Me.TxtRdBaseNo)
        Me.TopFrame.Controls.Add(Me.Label8)
        Me.TopFrame.Controls.Add(Me.Label11)
        Me.TopFrame.Controls.Add(Me.lblBackNo)
        Me.TopFrame.Controls.Add(Me.Label3)
        Me.TopFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopFrame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopFrame.Location = New System.Drawing.Point(0, 0)
        Me.TopFrame.Name = "TopFrame"
        Me.TopFrame.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TopFrame.Size = New System.Drawing.Size(1297, 132)
        Me.TopFrame.TabIndex = 13
        Me.TopFrame.TabStop = False
        '
        'CmbRDBaseNoH
        '
        Me.CmbRDBaseNoH.BackColor = System.Drawing.SystemColors.Info
        Me.CmbRDBaseNoH.DisplayMember = "CatName"
        Me.CmbRDBaseNoH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbRDBaseNoH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbRDBaseNoH.FormattingEnabled = True
        Me.CmbRDBaseNoH.Location = New System.Drawing.Point(730, 13)
        Me.CmbRDBaseNoH.Name = "CmbRDBaseNoH"
        Me.CmbRDBaseNoH.Size = New System.Drawing.Size(165, 21)
        Me.CmbRDBaseNoH.TabIndex = 48
        Me.CmbRDBaseNoH.ValueMember = "CatCode"
        '
        'txtTypeDesc
        '
        Me.txtTypeDesc.AcceptsReturn = True
        Me.txtTypeDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTypeDesc.BackColor = System.Drawing.SystemColors.Info
        Me.txtTypeDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTypeDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeDesc.Location = New System.Drawing.Point(730, 42)
        Me.txtTypeDesc.MaxLength = 150
        Me.txtTypeDesc.Multiline = True
        Me.txtTypeDesc.Name = "txtTypeDesc"
        Me.txtTypeDesc.ReadOnly = True
        Me.txtTypeDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTypeDesc.Size = New System.Drawing.Size(399, 20)
        Me.txtTypeDesc.TabIndex = 47
        Me.txtTypeDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTypeDesc.Visible = False
        '
        'txtTypeNo
        '
        Me.txtTypeNo.AcceptsReturn = True
        Me.txtTypeNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTypeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTypeNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeNo.Location = New System.Drawing.Point(1013, 42)
        Me.txtTypeNo.MaxLength = 0
        Me.txtTypeNo.Name = "txtTypeNo"
        Me.txtTypeNo.ReadOnly = True
        Me.txtTypeNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTypeNo.Size = New System.Drawing.Size(63, 21)
        Me.txtTypeNo.TabIndex = 46
        Me.txtTypeNo.TabStop = False
        Me.txtTypeNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTypeNo.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1202, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(83, 17)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = " :نوع هدف کالا"
        '
        'CmbHadafTypeNo
        '
        Me.CmbHadafTypeNo.BackColor = System.Drawing.SystemColors.Info
        Me.CmbHadafTypeNo.DisplayMember = "CatName"
        Me.CmbHadafTypeNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbHadafTypeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbHadafTypeNo.FormattingEnabled = True
        Me.CmbHadafTypeNo.Location = New System.Drawing.Point(1001, 14)
        Me.CmbHadafTypeNo.Name = "CmbHadafTypeNo"
        Me.CmbHadafTypeNo.Size = New System.Drawing.Size(180, 21)
        Me.CmbHadafTypeNo.TabIndex = 43
        Me.CmbHadafTypeNo.ValueMember = "CatCode"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(904, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(91, 17)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = " :شماره هدف کالا"
        '
        'ChkTaeid
        '
        Me.ChkTaeid.BackColor = System.Drawing.Color.Transparent
        Me.ChkTaeid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkTaeid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkTaeid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkTaeid.Location = New System.Drawing.Point(298, 82)
        Me.ChkTaeid.Name = "ChkTaeid"
        Me.ChkTaeid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkTaeid.Size = New System.Drawing.Size(92, 27)
        Me.ChkTaeid.TabIndex = 38
        Me.ChkTaeid.Text = "تآیید"
        Me.ChkTaeid.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(396, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(68, 17)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = " :تامین کننده"
        '
        'cmbGoodGroup
        '
        Me.cmbGoodGroup.BackColor = System.Drawing.SystemColors.Info
        Me.cmbGoodGroup.DisplayMember = "CatName"
        Me.cmbGoodGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbGoodGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbGoodGroup.FormattingEnabled = True
        Me.cmbGoodGroup.Location = New System.Drawing.Point(12, 46)
        Me.cmbGoodGroup.Name = "cmbGoodGroup"
        Me.cmbGoodGroup.Size = New System.Drawing.Size(309, 21)
        Me.cmbGoodGroup.TabIndex = 35
        Me.cmbGoodGroup.ValueMember = "CatCode"
        '
        'txtGCode
        '
        Me.txtGCode.AcceptsReturn = True
        Me.txtGCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtGCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGCode.Location = New System.Drawing.Point(327, 47)
        Me.txtGCode.MaxLength = 0
        Me.txtGCode.Name = "txtGCode"
        Me.txtGCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGCode.Size = New System.Drawing.Size(63, 21)
        Me.txtGCode.TabIndex = 33
        Me.txtGCode.TabStop = False
        Me.txtGCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbElat
        '
        Me.CmbElat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbElat.BackColor = System.Drawing.SystemColors.Info
        Me.CmbElat.DataSource = Me.adcBaseModSource
        Me.CmbElat.DisplayMember = "ModDsc"
        Me.CmbElat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbElat.FormattingEnabled = True
        Me.CmbElat.Location = New System.Drawing.Point(730, 69)
        Me.CmbElat.Name = "CmbElat"
        Me.CmbElat.Size = New System.Drawing.Size(270, 21)
        Me.CmbElat.TabIndex = 4
        Me.CmbElat.ValueMember = "ModNo"
        Me.CmbElat.Visible = False
        '
        'MskToDate
        '
        Me.MskToDate.AllowPromptAsInput = False
        Me.MskToDate.BackColor = System.Drawing.SystemColors.Info
        Me.MskToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskToDate.Location = New System.Drawing.Point(133, 16)
        Me.MskToDate.Mask = "####/##/##"
        Me.MskToDate.Name = "MskToDate"
        Me.MskToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskToDate.Size = New System.Drawing.Size(97, 21)
        Me.MskToDate.TabIndex = 8
        Me.MskToDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(399, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(83, 15)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "از تاریخ :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(236, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(51, 18)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "تا تاریخ :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDescription
        '
        Me.TxtDescription.AcceptsReturn = True
        Me.TxtDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDescription.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDescription.Location = New System.Drawing.Point(730, 96)
        Me.TxtDescription.MaxLength = 150
        Me.TxtDescription.Multiline = True
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDescription.Size = New System.Drawing.Size(476, 20)
        Me.TxtDescription.TabIndex = 5
        Me.TxtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescription.Visible = False
        '
        'MskFromDate
        '
        Me.MskFromDate.AllowPromptAsInput = False
        Me.MskFromDate.BackColor = System.Drawing.SystemColors.Info
        Me.MskFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskFromDate.Location = New System.Drawing.Point(293, 16)
        Me.MskFromDate.Mask = "####/##/##"
        Me.MskFromDate.Name = "MskFromDate"
        Me.MskFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskFromDate.Size = New System.Drawing.Size(97, 21)
        Me.MskFromDate.TabIndex = 17
        Me.MskFromDate.TabStop = False
        Me.MskFromDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(1077, 69)
        Me.txtFinancYear.MaxLength = 5
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.ReadOnly = True
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(62, 21)
        Me.txtFinancYear.TabIndex = 11
        Me.txtFinancYear.Text = "1379"
        Me.txtFinancYear.Visible = False
        '
        'TxtRdBaseNo
        '
        Me.TxtRdBaseNo.AcceptsReturn = True
        Me.TxtRdBaseNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRdBaseNo.BackColor = System.Drawing.SystemColors.Info
        Me.TxtRdBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRdBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRdBaseNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtRdBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRdBaseNo.Location = New System.Drawing.Point(1144, 69)
        Me.TxtRdBaseNo.MaxLength = 10
        Me.TxtRdBaseNo.Name = "TxtRdBaseNo"
        Me.TxtRdBaseNo.ReadOnly = True
        Me.TxtRdBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRdBaseNo.Size = New System.Drawing.Size(54, 21)
        Me.TxtRdBaseNo.TabIndex = 2
        Me.TxtRdBaseNo.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(1001, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(73, 17)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = " علت اصلاح :"
        Me.Label8.Visible = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(1205, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(61, 17)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = ": نوع مبنا"
        Me.Label11.Visible = False
        '
        'lblBackNo
        '
        Me.lblBackNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBackNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblBackNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBackNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBackNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBackNo.Location = New System.Drawing.Point(1207, 72)
        Me.lblBackNo.Name = "lblBackNo"
        Me.lblBackNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBackNo.Size = New System.Drawing.Size(64, 17)
        Me.lblBackNo.TabIndex = 28
        Me.lblBackNo.Text = ":شماره"
        Me.lblBackNo.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1213, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = ": توضيحات"
        Me.Label3.Visible = False
        '
        'fgList
        '
        Me.fgList.AllowFiltering = True
        Me.fgList.AllowFreezing = C1.Win.C1FlexGrid.AllowFreezingEnum.Rows
        Me.fgList.AutoClipboard = True
        Me.fgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.fgList.BackColorAlternate = System.Drawing.SystemColors.InactiveBorder
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 22
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 0)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.fgList.Size = New System.Drawing.Size(1297, 637)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 48
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TopFrame)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fgList)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1297, 773)
        Me.SplitContainer1.SplitterDistance = 132
        Me.SplitContainer1.TabIndex = 32
        '
        'frmGRDBLoadFrom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1297, 798)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.tlbMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 104)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGRDBLoadFrom"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "کالا در یک نگاه..."
        Me.tlbMain.ResumeLayout(False)
        Me.tlbMain.PerformLayout()
        Me.TopFrame.ResumeLayout(False)
        Me.TopFrame.PerformLayout()
        CType(Me.adcBaseModSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.adcBaseTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDataSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents CmbElat As System.Windows.Forms.ComboBox
    Friend WithEvents adcBaseTypeSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcBaseModSource As System.Windows.Forms.BindingSource
    Public WithEvents MskFromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents MskToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gridDataSource As System.Windows.Forms.BindingSource
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbGoodGroup As System.Windows.Forms.ComboBox
    Public WithEvents txtGCode As System.Windows.Forms.TextBox
    Public WithEvents ChkTaeid As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents CmdOk As System.Windows.Forms.Button
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbHadafTypeNo As System.Windows.Forms.ComboBox
    Public WithEvents txtTypeDesc As System.Windows.Forms.TextBox
    Public WithEvents txtTypeNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbRDBaseNoH As System.Windows.Forms.ComboBox
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
#End Region
End Class
