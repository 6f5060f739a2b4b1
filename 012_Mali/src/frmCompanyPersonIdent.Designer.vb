<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompanyPersonIdent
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
	Public WithEvents txtRegisterNo As System.Windows.Forms.TextBox
	Public WithEvents msRegisterDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents frameNonReal As System.Windows.Forms.GroupBox
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdMaxDet As System.Windows.Forms.Button
	Public WithEvents detailGroupName As System.Windows.Forms.TextBox
	Public WithEvents detailGroupCode As System.Windows.Forms.TextBox
	Public WithEvents DetailAccDesc As System.Windows.Forms.TextBox
	Public WithEvents CompanyCode As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtBankName As System.Windows.Forms.TextBox
	Public WithEvents txtAccount As System.Windows.Forms.TextBox
	Public WithEvents txtLawyerName As System.Windows.Forms.TextBox
	Public WithEvents txtStockMarketCode As System.Windows.Forms.TextBox
	Public WithEvents txtLawyerCode As System.Windows.Forms.TextBox
	Public WithEvents Fax As System.Windows.Forms.TextBox
	Public WithEvents Tel As System.Windows.Forms.TextBox
	Public WithEvents Address As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdPersonel As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtIdNo As System.Windows.Forms.TextBox
	Public WithEvents txtIssuePlace As System.Windows.Forms.TextBox
	Public WithEvents txtBPlace As System.Windows.Forms.TextBox
	Public WithEvents txtFatherName As System.Windows.Forms.TextBox
	Public WithEvents BDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents frameReal As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompanyPersonIdent))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.frameNonReal = New System.Windows.Forms.GroupBox
Me.txtRegisterNo = New System.Windows.Forms.TextBox
Me.msRegisterDate = New System.Windows.Forms.MaskedTextBox
Me.Label3 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Frame1 = New System.Windows.Forms.GroupBox
Me.Option2 = New System.Windows.Forms.RadioButton
Me.Option1 = New System.Windows.Forms.RadioButton
Me.Frame3 = New System.Windows.Forms.GroupBox
Me.detailClass = New System.Windows.Forms.ComboBox
Me.cmdMaxDet = New System.Windows.Forms.Button
Me.detailGroupName = New System.Windows.Forms.TextBox
Me.detailGroupCode = New System.Windows.Forms.TextBox
Me.DetailAccDesc = New System.Windows.Forms.TextBox
Me.CompanyCode = New System.Windows.Forms.TextBox
Me.Label17 = New System.Windows.Forms.Label
Me.Label16 = New System.Windows.Forms.Label
Me.Label15 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Frame2 = New System.Windows.Forms.GroupBox
Me.txtBankName = New System.Windows.Forms.TextBox
Me.txtAccount = New System.Windows.Forms.TextBox
Me.txtLawyerName = New System.Windows.Forms.TextBox
Me.txtStockMarketCode = New System.Windows.Forms.TextBox
Me.txtLawyerCode = New System.Windows.Forms.TextBox
Me.Fax = New System.Windows.Forms.TextBox
Me.Tel = New System.Windows.Forms.TextBox
Me.Address = New System.Windows.Forms.TextBox
Me.Label6 = New System.Windows.Forms.Label
Me.Label4 = New System.Windows.Forms.Label
Me.Label26 = New System.Windows.Forms.Label
Me.Label25 = New System.Windows.Forms.Label
Me.Label5 = New System.Windows.Forms.Label
Me.Label9 = New System.Windows.Forms.Label
Me.Label10 = New System.Windows.Forms.Label
Me.Frame4 = New System.Windows.Forms.GroupBox
Me.cmdPersonel = New System.Windows.Forms.Button
Me.Command1 = New System.Windows.Forms.Button
Me.cmdExit = New System.Windows.Forms.Button
Me.cmdDel = New System.Windows.Forms.Button
Me.cmdSave = New System.Windows.Forms.Button
Me.frameReal = New System.Windows.Forms.GroupBox
Me.txtIdNo = New System.Windows.Forms.TextBox
Me.txtIssuePlace = New System.Windows.Forms.TextBox
Me.txtBPlace = New System.Windows.Forms.TextBox
Me.txtFatherName = New System.Windows.Forms.TextBox
Me.BDate = New System.Windows.Forms.MaskedTextBox
Me.Label21 = New System.Windows.Forms.Label
Me.Label22 = New System.Windows.Forms.Label
Me.Label23 = New System.Windows.Forms.Label
Me.Label24 = New System.Windows.Forms.Label
Me.Label20 = New System.Windows.Forms.Label
Me.frameNonReal.SuspendLayout()
Me.Frame1.SuspendLayout()
Me.Frame3.SuspendLayout()
Me.Frame2.SuspendLayout()
Me.Frame4.SuspendLayout()
Me.frameReal.SuspendLayout()
Me.SuspendLayout()
'
'frameNonReal
'
Me.frameNonReal.BackColor = System.Drawing.SystemColors.Control
Me.frameNonReal.Controls.Add(Me.txtRegisterNo)
Me.frameNonReal.Controls.Add(Me.msRegisterDate)
Me.frameNonReal.Controls.Add(Me.Label3)
Me.frameNonReal.Controls.Add(Me.Label2)
Me.frameNonReal.ForeColor = System.Drawing.SystemColors.ControlText
Me.frameNonReal.Location = New System.Drawing.Point(96, 301)
Me.frameNonReal.Name = "frameNonReal"
Me.frameNonReal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.frameNonReal.Size = New System.Drawing.Size(369, 57)
Me.frameNonReal.TabIndex = 47
Me.frameNonReal.TabStop = False
Me.frameNonReal.Text = "حقوقي"
'
'txtRegisterNo
'
Me.txtRegisterNo.AcceptsReturn = True
Me.txtRegisterNo.BackColor = System.Drawing.SystemColors.Window
Me.txtRegisterNo.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRegisterNo.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRegisterNo.Location = New System.Drawing.Point(176, 16)
Me.txtRegisterNo.MaxLength = 0
Me.txtRegisterNo.Name = "txtRegisterNo"
Me.txtRegisterNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtRegisterNo.Size = New System.Drawing.Size(88, 23)
Me.txtRegisterNo.TabIndex = 12
Me.txtRegisterNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'msRegisterDate
'
Me.msRegisterDate.AllowPromptAsInput = False
Me.msRegisterDate.Location = New System.Drawing.Point(8, 16)
Me.msRegisterDate.Mask = "####/##/##"
Me.msRegisterDate.Name = "msRegisterDate"
Me.msRegisterDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.msRegisterDate.Size = New System.Drawing.Size(79, 23)
Me.msRegisterDate.TabIndex = 13
Me.msRegisterDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
'
'Label3
'
Me.Label3.BackColor = System.Drawing.SystemColors.Control
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(96, 16)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label3.Size = New System.Drawing.Size(57, 17)
Me.Label3.TabIndex = 49
Me.Label3.Text = "تاريخ ثبت:"
Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(272, 16)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label2.Size = New System.Drawing.Size(73, 17)
Me.Label2.TabIndex = 48
Me.Label2.Text = "شماره ثبت:"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.SystemColors.Control
Me.Frame1.Controls.Add(Me.Option2)
Me.Frame1.Controls.Add(Me.Option1)
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(88, 256)
Me.Frame1.Name = "Frame1"
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame1.Size = New System.Drawing.Size(377, 41)
Me.Frame1.TabIndex = 40
Me.Frame1.TabStop = False
'
'Option2
'
Me.Option2.BackColor = System.Drawing.SystemColors.Control
Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Option2.Location = New System.Drawing.Point(32, 12)
Me.Option2.Name = "Option2"
Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Option2.Size = New System.Drawing.Size(113, 23)
Me.Option2.TabIndex = 11
Me.Option2.TabStop = True
Me.Option2.Text = "حقوقي"
Me.Option2.UseVisualStyleBackColor = False
'
'Option1
'
Me.Option1.BackColor = System.Drawing.SystemColors.Control
Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Option1.Location = New System.Drawing.Point(243, 12)
Me.Option1.Name = "Option1"
Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Option1.Size = New System.Drawing.Size(115, 23)
Me.Option1.TabIndex = 10
Me.Option1.TabStop = True
Me.Option1.Text = "حقيقي"
Me.Option1.UseVisualStyleBackColor = False
'
'Frame3
'
Me.Frame3.BackColor = System.Drawing.SystemColors.Control
Me.Frame3.Controls.Add(Me.detailClass)
Me.Frame3.Controls.Add(Me.cmdMaxDet)
Me.Frame3.Controls.Add(Me.detailGroupName)
Me.Frame3.Controls.Add(Me.detailGroupCode)
Me.Frame3.Controls.Add(Me.DetailAccDesc)
Me.Frame3.Controls.Add(Me.CompanyCode)
Me.Frame3.Controls.Add(Me.Label17)
Me.Frame3.Controls.Add(Me.Label16)
Me.Frame3.Controls.Add(Me.Label15)
Me.Frame3.Controls.Add(Me.Label1)
Me.Frame3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame3.ForeColor = System.Drawing.Color.Red
Me.Frame3.Location = New System.Drawing.Point(0, 0)
Me.Frame3.Name = "Frame3"
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame3.Size = New System.Drawing.Size(465, 113)
Me.Frame3.TabIndex = 27
Me.Frame3.TabStop = False
Me.Frame3.Text = "اطلاعات تفصيــل"
'
'detailClass
'
Me.detailClass.DisplayMember = "classDesc"
Me.detailClass.FormattingEnabled = True
Me.detailClass.Location = New System.Drawing.Point(247, 24)
Me.detailClass.Name = "detailClass"
Me.detailClass.Size = New System.Drawing.Size(162, 22)
Me.detailClass.TabIndex = 37
Me.detailClass.ValueMember = "classCode"
'
'cmdMaxDet
'
Me.cmdMaxDet.BackColor = System.Drawing.SystemColors.Control
Me.cmdMaxDet.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdMaxDet.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdMaxDet.Image = CType(resources.GetObject("cmdMaxDet.Image"), System.Drawing.Image)
Me.cmdMaxDet.Location = New System.Drawing.Point(152, 16)
Me.cmdMaxDet.Name = "cmdMaxDet"
Me.cmdMaxDet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.cmdMaxDet.Size = New System.Drawing.Size(81, 31)
Me.cmdMaxDet.TabIndex = 36
Me.cmdMaxDet.Text = "جديد>>"
Me.cmdMaxDet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.cmdMaxDet.UseVisualStyleBackColor = False
'
'detailGroupName
'
Me.detailGroupName.AcceptsReturn = True
Me.detailGroupName.BackColor = System.Drawing.SystemColors.Window
Me.detailGroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.detailGroupName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.detailGroupName.Enabled = False
Me.detailGroupName.ForeColor = System.Drawing.SystemColors.WindowText
Me.detailGroupName.Location = New System.Drawing.Point(80, 80)
Me.detailGroupName.MaxLength = 0
Me.detailGroupName.Name = "detailGroupName"
Me.detailGroupName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.detailGroupName.Size = New System.Drawing.Size(265, 22)
Me.detailGroupName.TabIndex = 19
Me.detailGroupName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'detailGroupCode
'
Me.detailGroupCode.AcceptsReturn = True
Me.detailGroupCode.BackColor = System.Drawing.SystemColors.Window
Me.detailGroupCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.detailGroupCode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.detailGroupCode.ForeColor = System.Drawing.SystemColors.WindowText
Me.detailGroupCode.Location = New System.Drawing.Point(344, 80)
Me.detailGroupCode.MaxLength = 0
Me.detailGroupCode.Name = "detailGroupCode"
Me.detailGroupCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.detailGroupCode.Size = New System.Drawing.Size(65, 22)
Me.detailGroupCode.TabIndex = 2
Me.detailGroupCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'DetailAccDesc
'
Me.DetailAccDesc.AcceptsReturn = True
Me.DetailAccDesc.BackColor = System.Drawing.Color.White
Me.DetailAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.DetailAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DetailAccDesc.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.DetailAccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.DetailAccDesc.Location = New System.Drawing.Point(80, 56)
Me.DetailAccDesc.MaxLength = 120
Me.DetailAccDesc.Name = "DetailAccDesc"
Me.DetailAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.DetailAccDesc.Size = New System.Drawing.Size(329, 22)
Me.DetailAccDesc.TabIndex = 1
Me.DetailAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'CompanyCode
'
Me.CompanyCode.AcceptsReturn = True
Me.CompanyCode.BackColor = System.Drawing.SystemColors.Window
Me.CompanyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.CompanyCode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.CompanyCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.CompanyCode.ForeColor = System.Drawing.Color.Black
Me.CompanyCode.Location = New System.Drawing.Point(8, 21)
Me.CompanyCode.MaxLength = 6
Me.CompanyCode.Name = "CompanyCode"
Me.CompanyCode.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CompanyCode.Size = New System.Drawing.Size(89, 21)
Me.CompanyCode.TabIndex = 0
'
'Label17
'
Me.Label17.BackColor = System.Drawing.SystemColors.Control
Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label17.Location = New System.Drawing.Point(422, 85)
Me.Label17.Name = "Label17"
Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label17.Size = New System.Drawing.Size(35, 17)
Me.Label17.TabIndex = 35
Me.Label17.Text = "گروه"
Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label16
'
Me.Label16.BackColor = System.Drawing.SystemColors.Control
Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label16.Location = New System.Drawing.Point(422, 26)
Me.Label16.Name = "Label16"
Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label16.Size = New System.Drawing.Size(35, 17)
Me.Label16.TabIndex = 34
Me.Label16.Text = "طبقه"
Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label15
'
Me.Label15.AutoSize = True
Me.Label15.BackColor = System.Drawing.Color.Transparent
Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
Me.Label15.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label15.Location = New System.Drawing.Point(422, 56)
Me.Label15.Name = "Label15"
Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label15.Size = New System.Drawing.Size(33, 14)
Me.Label15.TabIndex = 32
Me.Label15.Text = "نام : "
Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(96, 24)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(53, 17)
Me.Label1.TabIndex = 28
Me.Label1.Text = ": تفصيل"
'
'Frame2
'
Me.Frame2.BackColor = System.Drawing.SystemColors.Control
Me.Frame2.Controls.Add(Me.txtBankName)
Me.Frame2.Controls.Add(Me.txtAccount)
Me.Frame2.Controls.Add(Me.txtLawyerName)
Me.Frame2.Controls.Add(Me.txtStockMarketCode)
Me.Frame2.Controls.Add(Me.txtLawyerCode)
Me.Frame2.Controls.Add(Me.Fax)
Me.Frame2.Controls.Add(Me.Tel)
Me.Frame2.Controls.Add(Me.Address)
Me.Frame2.Controls.Add(Me.Label6)
Me.Frame2.Controls.Add(Me.Label4)
Me.Frame2.Controls.Add(Me.Label26)
Me.Frame2.Controls.Add(Me.Label25)
Me.Frame2.Controls.Add(Me.Label5)
Me.Frame2.Controls.Add(Me.Label9)
Me.Frame2.Controls.Add(Me.Label10)
Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(88, 120)
Me.Frame2.Name = "Frame2"
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame2.Size = New System.Drawing.Size(377, 135)
Me.Frame2.TabIndex = 26
Me.Frame2.TabStop = False
'
'txtBankName
'
Me.txtBankName.AcceptsReturn = True
Me.txtBankName.BackColor = System.Drawing.SystemColors.Window
Me.txtBankName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtBankName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtBankName.Location = New System.Drawing.Point(8, 112)
Me.txtBankName.MaxLength = 0
Me.txtBankName.Name = "txtBankName"
Me.txtBankName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtBankName.Size = New System.Drawing.Size(145, 22)
Me.txtBankName.TabIndex = 9
Me.txtBankName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtAccount
'
Me.txtAccount.AcceptsReturn = True
Me.txtAccount.BackColor = System.Drawing.SystemColors.Window
Me.txtAccount.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtAccount.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtAccount.Location = New System.Drawing.Point(208, 112)
Me.txtAccount.MaxLength = 0
Me.txtAccount.Name = "txtAccount"
Me.txtAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtAccount.Size = New System.Drawing.Size(81, 22)
Me.txtAccount.TabIndex = 8
Me.txtAccount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtLawyerName
'
Me.txtLawyerName.AcceptsReturn = True
Me.txtLawyerName.BackColor = System.Drawing.SystemColors.Window
Me.txtLawyerName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtLawyerName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtLawyerName.Location = New System.Drawing.Point(8, 88)
Me.txtLawyerName.MaxLength = 0
Me.txtLawyerName.Name = "txtLawyerName"
Me.txtLawyerName.ReadOnly = True
Me.txtLawyerName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtLawyerName.Size = New System.Drawing.Size(209, 22)
Me.txtLawyerName.TabIndex = 39
Me.txtLawyerName.TabStop = False
Me.txtLawyerName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtStockMarketCode
'
Me.txtStockMarketCode.AcceptsReturn = True
Me.txtStockMarketCode.BackColor = System.Drawing.SystemColors.Window
Me.txtStockMarketCode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtStockMarketCode.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtStockMarketCode.Location = New System.Drawing.Point(104, 64)
Me.txtStockMarketCode.MaxLength = 0
Me.txtStockMarketCode.Name = "txtStockMarketCode"
Me.txtStockMarketCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtStockMarketCode.Size = New System.Drawing.Size(201, 22)
Me.txtStockMarketCode.TabIndex = 6
Me.txtStockMarketCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtLawyerCode
'
Me.txtLawyerCode.AcceptsReturn = True
Me.txtLawyerCode.BackColor = System.Drawing.SystemColors.Window
Me.txtLawyerCode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtLawyerCode.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtLawyerCode.Location = New System.Drawing.Point(216, 88)
Me.txtLawyerCode.MaxLength = 0
Me.txtLawyerCode.Name = "txtLawyerCode"
Me.txtLawyerCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtLawyerCode.Size = New System.Drawing.Size(89, 22)
Me.txtLawyerCode.TabIndex = 7
Me.txtLawyerCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Fax
'
Me.Fax.AcceptsReturn = True
Me.Fax.BackColor = System.Drawing.SystemColors.Window
Me.Fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Fax.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Fax.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Fax.ForeColor = System.Drawing.SystemColors.WindowText
Me.Fax.Location = New System.Drawing.Point(36, 40)
Me.Fax.MaxLength = 15
Me.Fax.Name = "Fax"
Me.Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Fax.Size = New System.Drawing.Size(97, 22)
Me.Fax.TabIndex = 5
'
'Tel
'
Me.Tel.AcceptsReturn = True
Me.Tel.BackColor = System.Drawing.SystemColors.Window
Me.Tel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Tel.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Tel.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Tel.ForeColor = System.Drawing.SystemColors.WindowText
Me.Tel.Location = New System.Drawing.Point(184, 40)
Me.Tel.MaxLength = 30
Me.Tel.Name = "Tel"
Me.Tel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Tel.Size = New System.Drawing.Size(121, 22)
Me.Tel.TabIndex = 4
'
'Address
'
Me.Address.AcceptsReturn = True
Me.Address.BackColor = System.Drawing.SystemColors.Window
Me.Address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Address.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Address.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Address.ForeColor = System.Drawing.SystemColors.WindowText
Me.Address.Location = New System.Drawing.Point(40, 16)
Me.Address.MaxLength = 400
Me.Address.Name = "Address"
Me.Address.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Address.Size = New System.Drawing.Size(265, 22)
Me.Address.TabIndex = 3
Me.Address.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label6
'
Me.Label6.BackColor = System.Drawing.SystemColors.Control
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(155, 114)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label6.Size = New System.Drawing.Size(49, 17)
Me.Label6.TabIndex = 51
Me.Label6.Text = "نام بانك:"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label4
'
Me.Label4.BackColor = System.Drawing.SystemColors.Control
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(290, 113)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label4.Size = New System.Drawing.Size(83, 17)
Me.Label4.TabIndex = 50
Me.Label4.Text = "شماره حساب:"
Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'Label26
'
Me.Label26.BackColor = System.Drawing.SystemColors.Control
Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
Me.Label26.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label26.Location = New System.Drawing.Point(312, 64)
Me.Label26.Name = "Label26"
Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label26.Size = New System.Drawing.Size(57, 17)
Me.Label26.TabIndex = 38
Me.Label26.Text = "كد بورس:"
Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label25
'
Me.Label25.BackColor = System.Drawing.SystemColors.Control
Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
Me.Label25.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label25.Location = New System.Drawing.Point(312, 88)
Me.Label25.Name = "Label25"
Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label25.Size = New System.Drawing.Size(57, 17)
Me.Label25.TabIndex = 37
Me.Label25.Text = "كد وكيل:"
Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label5
'
Me.Label5.BackColor = System.Drawing.Color.Transparent
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(134, 43)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(46, 17)
Me.Label5.TabIndex = 31
Me.Label5.Text = ": فاكس"
'
'Label9
'
Me.Label9.BackColor = System.Drawing.Color.Transparent
Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
Me.Label9.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label9.Location = New System.Drawing.Point(312, 40)
Me.Label9.Name = "Label9"
Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label9.Size = New System.Drawing.Size(65, 17)
Me.Label9.TabIndex = 30
Me.Label9.Text = ": تلفن"
'
'Label10
'
Me.Label10.BackColor = System.Drawing.Color.Transparent
Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
Me.Label10.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label10.Location = New System.Drawing.Point(312, 16)
Me.Label10.Name = "Label10"
Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label10.Size = New System.Drawing.Size(57, 17)
Me.Label10.TabIndex = 29
Me.Label10.Text = ": آدرس"
'
'Frame4
'
Me.Frame4.BackColor = System.Drawing.SystemColors.Control
Me.Frame4.Controls.Add(Me.cmdPersonel)
Me.Frame4.Controls.Add(Me.Command1)
Me.Frame4.Controls.Add(Me.cmdExit)
Me.Frame4.Controls.Add(Me.cmdDel)
Me.Frame4.Controls.Add(Me.cmdSave)
Me.Frame4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame4.Location = New System.Drawing.Point(0, 120)
Me.Frame4.Name = "Frame4"
Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame4.Size = New System.Drawing.Size(81, 249)
Me.Frame4.TabIndex = 25
Me.Frame4.TabStop = False
'
'cmdPersonel
'
Me.cmdPersonel.BackColor = System.Drawing.SystemColors.Control
Me.cmdPersonel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdPersonel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdPersonel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdPersonel.Image = CType(resources.GetObject("cmdPersonel.Image"), System.Drawing.Image)
Me.cmdPersonel.Location = New System.Drawing.Point(8, 112)
Me.cmdPersonel.Name = "cmdPersonel"
Me.cmdPersonel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdPersonel.Size = New System.Drawing.Size(67, 32)
Me.cmdPersonel.TabIndex = 22
Me.cmdPersonel.Text = "پرسنل"
Me.cmdPersonel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.cmdPersonel.UseVisualStyleBackColor = False
'
'Command1
'
Me.Command1.BackColor = System.Drawing.SystemColors.Control
Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
Me.Command1.Location = New System.Drawing.Point(8, 160)
Me.Command1.Name = "Command1"
Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command1.Size = New System.Drawing.Size(67, 32)
Me.Command1.TabIndex = 23
Me.Command1.Text = "اعتبارات"
Me.Command1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.Command1.UseVisualStyleBackColor = False
'
'cmdExit
'
Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
Me.cmdExit.Location = New System.Drawing.Point(8, 208)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdExit.Size = New System.Drawing.Size(67, 32)
Me.cmdExit.TabIndex = 24
Me.cmdExit.Text = "خروج"
Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.cmdExit.UseVisualStyleBackColor = False
'
'cmdDel
'
Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdDel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
Me.cmdDel.Location = New System.Drawing.Point(8, 64)
Me.cmdDel.Name = "cmdDel"
Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdDel.Size = New System.Drawing.Size(67, 32)
Me.cmdDel.TabIndex = 21
Me.cmdDel.Text = "حذف"
Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.cmdDel.UseVisualStyleBackColor = False
'
'cmdSave
'
Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSave.Enabled = False
Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
Me.cmdSave.Location = New System.Drawing.Point(8, 16)
Me.cmdSave.Name = "cmdSave"
Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSave.Size = New System.Drawing.Size(67, 32)
Me.cmdSave.TabIndex = 20
Me.cmdSave.Text = "ثبت "
Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.cmdSave.UseVisualStyleBackColor = False
'
'frameReal
'
Me.frameReal.BackColor = System.Drawing.SystemColors.Control
Me.frameReal.Controls.Add(Me.txtIdNo)
Me.frameReal.Controls.Add(Me.txtIssuePlace)
Me.frameReal.Controls.Add(Me.txtBPlace)
Me.frameReal.Controls.Add(Me.txtFatherName)
Me.frameReal.Controls.Add(Me.BDate)
Me.frameReal.Controls.Add(Me.Label21)
Me.frameReal.Controls.Add(Me.Label22)
Me.frameReal.Controls.Add(Me.Label23)
Me.frameReal.Controls.Add(Me.Label24)
Me.frameReal.Controls.Add(Me.Label20)
Me.frameReal.ForeColor = System.Drawing.SystemColors.ControlText
Me.frameReal.Location = New System.Drawing.Point(88, 296)
Me.frameReal.Name = "frameReal"
Me.frameReal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.frameReal.Size = New System.Drawing.Size(377, 73)
Me.frameReal.TabIndex = 41
Me.frameReal.TabStop = False
Me.frameReal.Text = "حقيقي"
'
'txtIdNo
'
Me.txtIdNo.AcceptsReturn = True
Me.txtIdNo.BackColor = System.Drawing.SystemColors.Window
Me.txtIdNo.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtIdNo.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtIdNo.Location = New System.Drawing.Point(168, 40)
Me.txtIdNo.MaxLength = 0
Me.txtIdNo.Name = "txtIdNo"
Me.txtIdNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtIdNo.Size = New System.Drawing.Size(88, 23)
Me.txtIdNo.TabIndex = 17
Me.txtIdNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtIssuePlace
'
Me.txtIssuePlace.AcceptsReturn = True
Me.txtIssuePlace.BackColor = System.Drawing.SystemColors.Window
Me.txtIssuePlace.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtIssuePlace.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtIssuePlace.Location = New System.Drawing.Point(8, 40)
Me.txtIssuePlace.MaxLength = 0
Me.txtIssuePlace.Name = "txtIssuePlace"
Me.txtIssuePlace.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtIssuePlace.Size = New System.Drawing.Size(73, 23)
Me.txtIssuePlace.TabIndex = 18
Me.txtIssuePlace.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtBPlace
'
Me.txtBPlace.AcceptsReturn = True
Me.txtBPlace.BackColor = System.Drawing.SystemColors.Window
Me.txtBPlace.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtBPlace.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtBPlace.Location = New System.Drawing.Point(112, 16)
Me.txtBPlace.MaxLength = 0
Me.txtBPlace.Name = "txtBPlace"
Me.txtBPlace.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtBPlace.Size = New System.Drawing.Size(49, 23)
Me.txtBPlace.TabIndex = 15
Me.txtBPlace.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtFatherName
'
Me.txtFatherName.AcceptsReturn = True
Me.txtFatherName.BackColor = System.Drawing.SystemColors.Window
Me.txtFatherName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtFatherName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtFatherName.Location = New System.Drawing.Point(8, 16)
Me.txtFatherName.MaxLength = 0
Me.txtFatherName.Name = "txtFatherName"
Me.txtFatherName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtFatherName.Size = New System.Drawing.Size(57, 23)
Me.txtFatherName.TabIndex = 16
Me.txtFatherName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'BDate
'
Me.BDate.AllowPromptAsInput = False
Me.BDate.Location = New System.Drawing.Point(224, 16)
Me.BDate.Mask = "####/##/##"
Me.BDate.Name = "BDate"
Me.BDate.Size = New System.Drawing.Size(79, 23)
Me.BDate.TabIndex = 14
'
'Label21
'
Me.Label21.BackColor = System.Drawing.SystemColors.Control
Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label21.Location = New System.Drawing.Point(88, 40)
Me.Label21.Name = "Label21"
Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label21.Size = New System.Drawing.Size(65, 17)
Me.Label21.TabIndex = 45
Me.Label21.Text = "محل صدور:"
Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label22
'
Me.Label22.BackColor = System.Drawing.SystemColors.Control
Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label22.Location = New System.Drawing.Point(304, 16)
Me.Label22.Name = "Label22"
Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label22.Size = New System.Drawing.Size(57, 17)
Me.Label22.TabIndex = 44
Me.Label22.Text = "تاريخ تولد:"
Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label23
'
Me.Label23.BackColor = System.Drawing.SystemColors.Control
Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label23.Location = New System.Drawing.Point(160, 16)
Me.Label23.Name = "Label23"
Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label23.Size = New System.Drawing.Size(57, 17)
Me.Label23.TabIndex = 43
Me.Label23.Text = "محل تولد:"
Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label24
'
Me.Label24.BackColor = System.Drawing.SystemColors.Control
Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label24.Location = New System.Drawing.Point(64, 16)
Me.Label24.Name = "Label24"
Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label24.Size = New System.Drawing.Size(41, 17)
Me.Label24.TabIndex = 42
Me.Label24.Text = "نام پدر:"
Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label20
'
Me.Label20.BackColor = System.Drawing.SystemColors.Control
Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label20.Location = New System.Drawing.Point(256, 40)
Me.Label20.Name = "Label20"
Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label20.Size = New System.Drawing.Size(105, 17)
Me.Label20.TabIndex = 46
Me.Label20.Text = "شماره شناسنامه:"
Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'frmCompanyPersonIdent
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.CancelButton = Me.cmdExit
Me.ClientSize = New System.Drawing.Size(469, 373)
Me.ControlBox = False
Me.Controls.Add(Me.frameNonReal)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Frame3)
Me.Controls.Add(Me.Frame2)
Me.Controls.Add(Me.Frame4)
Me.Controls.Add(Me.frameReal)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Location = New System.Drawing.Point(102, 141)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmCompanyPersonIdent"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "سهامداران"
Me.frameNonReal.ResumeLayout(False)
Me.frameNonReal.PerformLayout()
Me.Frame1.ResumeLayout(False)
Me.Frame3.ResumeLayout(False)
Me.Frame3.PerformLayout()
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout()
Me.Frame4.ResumeLayout(False)
Me.frameReal.ResumeLayout(False)
Me.frameReal.PerformLayout()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents detailClass As System.Windows.Forms.ComboBox
#End Region 
End Class
