<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGRDBFilter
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
	Public WithEvents chkUser As System.Windows.Forms.CheckBox
	Public WithEvents chkGoodCat As System.Windows.Forms.CheckBox
	Public WithEvents chkRowDesc As System.Windows.Forms.CheckBox
	Public WithEvents txtRowDesc As System.Windows.Forms.TextBox
	Public WithEvents txtAmount As System.Windows.Forms.TextBox
	Public WithEvents txtDetailCode2 As System.Windows.Forms.TextBox
	Public WithEvents chkDetailCode2 As System.Windows.Forms.CheckBox
	Public WithEvents txtBaseYear As System.Windows.Forms.TextBox
	Public WithEvents txtBaseNo As System.Windows.Forms.TextBox
	Public WithEvents chkBaseNo As System.Windows.Forms.CheckBox
	Public WithEvents txtDetailCode1 As System.Windows.Forms.TextBox
	Public WithEvents chkDetailCode1 As System.Windows.Forms.CheckBox
	Public WithEvents txtSerialNo As System.Windows.Forms.TextBox
	Public WithEvents chkSerialNo As System.Windows.Forms.CheckBox
	Public WithEvents txtDesc As System.Windows.Forms.TextBox
	Public WithEvents chkDesc As System.Windows.Forms.CheckBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents chkGoodCode As System.Windows.Forms.CheckBox
	Public WithEvents msbFDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents chkDate As System.Windows.Forms.CheckBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents msbEDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGRDBFilter))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkUser = New System.Windows.Forms.CheckBox()
        Me.chkGoodCat = New System.Windows.Forms.CheckBox()
        Me.chkRowDesc = New System.Windows.Forms.CheckBox()
        Me.txtRowDesc = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtDetailCode2 = New System.Windows.Forms.TextBox()
        Me.chkDetailCode2 = New System.Windows.Forms.CheckBox()
        Me.txtBaseYear = New System.Windows.Forms.TextBox()
        Me.txtBaseNo = New System.Windows.Forms.TextBox()
        Me.chkBaseNo = New System.Windows.Forms.CheckBox()
        Me.txtDetailCode1 = New System.Windows.Forms.TextBox()
        Me.chkDetailCode1 = New System.Windows.Forms.CheckBox()
        Me.txtSerialNo = New System.Windows.Forms.TextBox()
        Me.chkSerialNo = New System.Windows.Forms.CheckBox()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.chkDesc = New System.Windows.Forms.CheckBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.chkGoodCode = New System.Windows.Forms.CheckBox()
        Me.msbFDate = New System.Windows.Forms.MaskedTextBox()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.msbEDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.dcmUser = New System.Windows.Forms.ComboBox()
        Me.dcmGoodCat = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'chkUser
        '
        Me.chkUser.BackColor = System.Drawing.Color.Transparent
        Me.chkUser.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUser.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUser.Location = New System.Drawing.Point(280, 9)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUser.Size = New System.Drawing.Size(81, 17)
        Me.chkUser.TabIndex = 25
        Me.chkUser.Text = "صادر كننده"
        Me.chkUser.UseVisualStyleBackColor = False
        '
        'chkGoodCat
        '
        Me.chkGoodCat.BackColor = System.Drawing.Color.Transparent
        Me.chkGoodCat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGoodCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGoodCat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkGoodCat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGoodCat.Location = New System.Drawing.Point(295, 58)
        Me.chkGoodCat.Name = "chkGoodCat"
        Me.chkGoodCat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGoodCat.Size = New System.Drawing.Size(66, 17)
        Me.chkGoodCat.TabIndex = 23
        Me.chkGoodCat.Text = "طبقه كالا"
        Me.chkGoodCat.UseVisualStyleBackColor = False
        '
        'chkRowDesc
        '
        Me.chkRowDesc.BackColor = System.Drawing.Color.Transparent
        Me.chkRowDesc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRowDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRowDesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkRowDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRowDesc.Location = New System.Drawing.Point(266, 135)
        Me.chkRowDesc.Name = "chkRowDesc"
        Me.chkRowDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRowDesc.Size = New System.Drawing.Size(95, 17)
        Me.chkRowDesc.TabIndex = 22
        Me.chkRowDesc.Text = "توضيحات رديف شامل"
        Me.chkRowDesc.UseVisualStyleBackColor = False
        '
        'txtRowDesc
        '
        Me.txtRowDesc.AcceptsReturn = True
        Me.txtRowDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtRowDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRowDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRowDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRowDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRowDesc.Location = New System.Drawing.Point(152, 135)
        Me.txtRowDesc.MaxLength = 0
        Me.txtRowDesc.Name = "txtRowDesc"
        Me.txtRowDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRowDesc.Size = New System.Drawing.Size(97, 20)
        Me.txtRowDesc.TabIndex = 21
        Me.txtRowDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmount
        '
        Me.txtAmount.AcceptsReturn = True
        Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount.Location = New System.Drawing.Point(32, 87)
        Me.txtAmount.MaxLength = 0
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAmount.Size = New System.Drawing.Size(105, 20)
        Me.txtAmount.TabIndex = 5
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDetailCode2
        '
        Me.txtDetailCode2.AcceptsReturn = True
        Me.txtDetailCode2.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailCode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailCode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailCode2.Location = New System.Drawing.Point(16, 183)
        Me.txtDetailCode2.MaxLength = 0
        Me.txtDetailCode2.Name = "txtDetailCode2"
        Me.txtDetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailCode2.Size = New System.Drawing.Size(65, 20)
        Me.txtDetailCode2.TabIndex = 16
        Me.txtDetailCode2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkDetailCode2
        '
        Me.chkDetailCode2.BackColor = System.Drawing.Color.Transparent
        Me.chkDetailCode2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDetailCode2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDetailCode2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDetailCode2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetailCode2.Location = New System.Drawing.Point(96, 183)
        Me.chkDetailCode2.Name = "chkDetailCode2"
        Me.chkDetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDetailCode2.Size = New System.Drawing.Size(73, 17)
        Me.chkDetailCode2.TabIndex = 15
        Me.chkDetailCode2.Text = "تفصيل2"
        Me.chkDetailCode2.UseVisualStyleBackColor = False
        '
        'txtBaseYear
        '
        Me.txtBaseYear.AcceptsReturn = True
        Me.txtBaseYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaseYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBaseYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseYear.Location = New System.Drawing.Point(152, 159)
        Me.txtBaseYear.MaxLength = 0
        Me.txtBaseYear.Name = "txtBaseYear"
        Me.txtBaseYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBaseYear.Size = New System.Drawing.Size(41, 20)
        Me.txtBaseYear.TabIndex = 11
        Me.txtBaseYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseNo
        '
        Me.txtBaseNo.AcceptsReturn = True
        Me.txtBaseNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseNo.Location = New System.Drawing.Point(192, 159)
        Me.txtBaseNo.MaxLength = 0
        Me.txtBaseNo.Name = "txtBaseNo"
        Me.txtBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBaseNo.Size = New System.Drawing.Size(41, 20)
        Me.txtBaseNo.TabIndex = 12
        Me.txtBaseNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBaseNo
        '
        Me.chkBaseNo.BackColor = System.Drawing.Color.Transparent
        Me.chkBaseNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBaseNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBaseNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkBaseNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBaseNo.Location = New System.Drawing.Point(295, 159)
        Me.chkBaseNo.Name = "chkBaseNo"
        Me.chkBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBaseNo.Size = New System.Drawing.Size(66, 17)
        Me.chkBaseNo.TabIndex = 10
        Me.chkBaseNo.Text = "مبنا"
        Me.chkBaseNo.UseVisualStyleBackColor = False
        '
        'txtDetailCode1
        '
        Me.txtDetailCode1.AcceptsReturn = True
        Me.txtDetailCode1.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailCode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDetailCode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailCode1.Location = New System.Drawing.Point(208, 183)
        Me.txtDetailCode1.MaxLength = 0
        Me.txtDetailCode1.Name = "txtDetailCode1"
        Me.txtDetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailCode1.Size = New System.Drawing.Size(65, 20)
        Me.txtDetailCode1.TabIndex = 14
        Me.txtDetailCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkDetailCode1
        '
        Me.chkDetailCode1.BackColor = System.Drawing.Color.Transparent
        Me.chkDetailCode1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDetailCode1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDetailCode1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDetailCode1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetailCode1.Location = New System.Drawing.Point(295, 183)
        Me.chkDetailCode1.Name = "chkDetailCode1"
        Me.chkDetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDetailCode1.Size = New System.Drawing.Size(66, 17)
        Me.chkDetailCode1.TabIndex = 13
        Me.chkDetailCode1.Text = "تفصيل1"
        Me.chkDetailCode1.UseVisualStyleBackColor = False
        '
        'txtSerialNo
        '
        Me.txtSerialNo.AcceptsReturn = True
        Me.txtSerialNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerialNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerialNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSerialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerialNo.Location = New System.Drawing.Point(16, 111)
        Me.txtSerialNo.MaxLength = 0
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSerialNo.Size = New System.Drawing.Size(65, 20)
        Me.txtSerialNo.TabIndex = 9
        Me.txtSerialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSerialNo
        '
        Me.chkSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.chkSerialNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSerialNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSerialNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkSerialNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSerialNo.Location = New System.Drawing.Point(84, 111)
        Me.chkSerialNo.Name = "chkSerialNo"
        Me.chkSerialNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSerialNo.Size = New System.Drawing.Size(65, 17)
        Me.chkSerialNo.TabIndex = 8
        Me.chkSerialNo.Text = "سريال چاپي"
        Me.chkSerialNo.UseVisualStyleBackColor = False
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = True
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.Location = New System.Drawing.Point(152, 111)
        Me.txtDesc.MaxLength = 0
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDesc.Size = New System.Drawing.Size(97, 20)
        Me.txtDesc.TabIndex = 7
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkDesc
        '
        Me.chkDesc.BackColor = System.Drawing.Color.Transparent
        Me.chkDesc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesc.Location = New System.Drawing.Point(295, 111)
        Me.chkDesc.Name = "chkDesc"
        Me.chkDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDesc.Size = New System.Drawing.Size(66, 17)
        Me.chkDesc.TabIndex = 6
        Me.chkDesc.Text = "توضيحات شامل"
        Me.chkDesc.UseVisualStyleBackColor = False
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCode.Location = New System.Drawing.Point(184, 87)
        Me.txtGoodCode.MaxLength = 0
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodCode.Size = New System.Drawing.Size(105, 20)
        Me.txtGoodCode.TabIndex = 4
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkGoodCode
        '
        Me.chkGoodCode.BackColor = System.Drawing.Color.Transparent
        Me.chkGoodCode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGoodCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGoodCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGoodCode.Location = New System.Drawing.Point(295, 87)
        Me.chkGoodCode.Name = "chkGoodCode"
        Me.chkGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGoodCode.Size = New System.Drawing.Size(66, 17)
        Me.chkGoodCode.TabIndex = 3
        Me.chkGoodCode.Text = "كد كالا"
        Me.chkGoodCode.UseVisualStyleBackColor = False
        '
        'msbFDate
        '
        Me.msbFDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.msbFDate.Location = New System.Drawing.Point(152, 32)
        Me.msbFDate.Mask = "####/##/##"
        Me.msbFDate.Name = "msbFDate"
        Me.msbFDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.msbFDate.Size = New System.Drawing.Size(81, 21)
        Me.msbFDate.TabIndex = 1
        Me.msbFDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'chkDate
        '
        Me.chkDate.BackColor = System.Drawing.Color.Transparent
        Me.chkDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDate.Location = New System.Drawing.Point(266, 32)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDate.Size = New System.Drawing.Size(95, 17)
        Me.chkDate.TabIndex = 0
        Me.chkDate.Text = "محدوده تاريخ"
        Me.chkDate.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(42, 230)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Text = "خروج"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(266, 230)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(73, 25)
        Me.cmdOk.TabIndex = 17
        Me.cmdOk.Text = "تاييد"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'msbEDate
        '
        Me.msbEDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.msbEDate.Location = New System.Drawing.Point(16, 32)
        Me.msbEDate.Mask = "####/##/##"
        Me.msbEDate.Name = "msbEDate"
        Me.msbEDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.msbEDate.Size = New System.Drawing.Size(81, 21)
        Me.msbEDate.TabIndex = 2
        Me.msbEDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(143, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(33, 14)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "مقدار :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(127, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(13, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "تا"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Blue
        Me.Line1.Location = New System.Drawing.Point(0, 216)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(376, 1)
        Me.Line1.TabIndex = 27
        '
        'dcmUser
        '
        Me.dcmUser.DisplayMember = "UserName"
        Me.dcmUser.FormattingEnabled = True
        Me.dcmUser.Location = New System.Drawing.Point(16, 5)
        Me.dcmUser.Name = "dcmUser"
        Me.dcmUser.Size = New System.Drawing.Size(186, 24)
        Me.dcmUser.TabIndex = 28
        Me.dcmUser.ValueMember = "UserCode"
        '
        'dcmGoodCat
        '
        Me.dcmGoodCat.DisplayMember = "catName"
        Me.dcmGoodCat.FormattingEnabled = True
        Me.dcmGoodCat.Location = New System.Drawing.Point(104, 57)
        Me.dcmGoodCat.Name = "dcmGoodCat"
        Me.dcmGoodCat.Size = New System.Drawing.Size(185, 24)
        Me.dcmGoodCat.TabIndex = 29
        Me.dcmGoodCat.ValueMember = "CatCode"
        '
        'frmGRDBFilter
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 261)
        Me.Controls.Add(Me.dcmGoodCat)
        Me.Controls.Add(Me.dcmUser)
        Me.Controls.Add(Me.chkUser)
        Me.Controls.Add(Me.chkGoodCat)
        Me.Controls.Add(Me.chkRowDesc)
        Me.Controls.Add(Me.txtRowDesc)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtDetailCode2)
        Me.Controls.Add(Me.chkDetailCode2)
        Me.Controls.Add(Me.txtBaseYear)
        Me.Controls.Add(Me.txtBaseNo)
        Me.Controls.Add(Me.chkBaseNo)
        Me.Controls.Add(Me.txtDetailCode1)
        Me.Controls.Add(Me.chkDetailCode1)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.chkSerialNo)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.chkDesc)
        Me.Controls.Add(Me.txtGoodCode)
        Me.Controls.Add(Me.chkGoodCode)
        Me.Controls.Add(Me.msbFDate)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.msbEDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Line1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGRDBFilter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " انتخاب محدوده حركت"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dcmUser As System.Windows.Forms.ComboBox
    Friend WithEvents dcmGoodCat As System.Windows.Forms.ComboBox
#End Region
End Class
