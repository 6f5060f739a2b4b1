<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGift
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
	Public WithEvents ChkRound As System.Windows.Forms.CheckBox
	Public WithEvents ChkWithFish As System.Windows.Forms.CheckBox
	Public WithEvents ChkIndepend As System.Windows.Forms.CheckBox
	Public WithEvents OptWithFish As System.Windows.Forms.RadioButton
	Public WithEvents OptIndepend As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents MaxTax As System.Windows.Forms.TextBox
    Public WithEvents OptAll As System.Windows.Forms.RadioButton
    Public WithEvents optPrePay As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents ChkGiftStored As System.Windows.Forms.CheckBox
    Public WithEvents EmpType As System.Windows.Forms.ComboBox
    Public WithEvents MaxGift As System.Windows.Forms.TextBox
    Public WithEvents yeeaar As System.Windows.Forms.TextBox
    Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents m_save As System.Windows.Forms.Button
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGift))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OptWithFish = New System.Windows.Forms.RadioButton()
        Me.OptIndepend = New System.Windows.Forms.RadioButton()
        Me.OptAll = New System.Windows.Forms.RadioButton()
        Me.optPrePay = New System.Windows.Forms.RadioButton()
        Me.m_save = New System.Windows.Forms.Button()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.OptCalcTypeKar = New System.Windows.Forms.RadioButton()
        Me.OptCalcTypeEmp = New System.Windows.Forms.RadioButton()
        Me.OptCalcTypeEmpKar = New System.Windows.Forms.RadioButton()
        Me.OptGiftsave = New System.Windows.Forms.RadioButton()
        Me.ChkRound = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.ChkWithFish = New System.Windows.Forms.CheckBox()
        Me.ChkIndepend = New System.Windows.Forms.CheckBox()
        Me.MaxTax = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.EmpType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkGiftStored = New System.Windows.Forms.CheckBox()
        Me.MaxGift = New System.Windows.Forms.TextBox()
        Me.yeeaar = New System.Windows.Forms.TextBox()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptWithFish
        '
        Me.OptWithFish.BackColor = System.Drawing.SystemColors.Control
        Me.OptWithFish.Checked = True
        Me.OptWithFish.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptWithFish.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptWithFish.ForeColor = System.Drawing.Color.Black
        Me.OptWithFish.Location = New System.Drawing.Point(241, 20)
        Me.OptWithFish.Name = "OptWithFish"
        Me.OptWithFish.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptWithFish.Size = New System.Drawing.Size(254, 28)
        Me.OptWithFish.TabIndex = 21
        Me.OptWithFish.TabStop = True
        Me.OptWithFish.Text = "پرداخت با حقوق  ( در فيش حقوقي )"
        Me.ToolTip1.SetToolTip(Me.OptWithFish, "بقيه ماههاي تا آخر سال محاسبه نمي شوند")
        Me.OptWithFish.UseVisualStyleBackColor = False
        '
        'OptIndepend
        '
        Me.OptIndepend.BackColor = System.Drawing.SystemColors.Control
        Me.OptIndepend.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptIndepend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptIndepend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptIndepend.Location = New System.Drawing.Point(236, 42)
        Me.OptIndepend.Name = "OptIndepend"
        Me.OptIndepend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptIndepend.Size = New System.Drawing.Size(259, 28)
        Me.OptIndepend.TabIndex = 20
        Me.OptIndepend.TabStop = True
        Me.OptIndepend.Text = "پرداخت به صورت مستقل"
        Me.ToolTip1.SetToolTip(Me.OptIndepend, "بقيه ماههاي تا آخر سال كامل حساب مي شوند")
        Me.OptIndepend.UseVisualStyleBackColor = False
        '
        'OptAll
        '
        Me.OptAll.BackColor = System.Drawing.SystemColors.Control
        Me.OptAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAll.Location = New System.Drawing.Point(205, 43)
        Me.OptAll.Name = "OptAll"
        Me.OptAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptAll.Size = New System.Drawing.Size(290, 28)
        Me.OptAll.TabIndex = 15
        Me.OptAll.TabStop = True
        Me.OptAll.Text = "كاركرد تا كنون + كاركرد تا آخرسال (كامل)"
        Me.ToolTip1.SetToolTip(Me.OptAll, "بقيه ماههاي تا آخر سال كامل حساب مي شوند")
        Me.OptAll.UseVisualStyleBackColor = False
        '
        'optPrePay
        '
        Me.optPrePay.BackColor = System.Drawing.SystemColors.Control
        Me.optPrePay.Checked = True
        Me.optPrePay.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPrePay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.optPrePay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPrePay.Location = New System.Drawing.Point(270, 17)
        Me.optPrePay.Name = "optPrePay"
        Me.optPrePay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optPrePay.Size = New System.Drawing.Size(225, 28)
        Me.optPrePay.TabIndex = 14
        Me.optPrePay.TabStop = True
        Me.optPrePay.Text = "كاركرد تا كنون (علي الحساب )"
        Me.ToolTip1.SetToolTip(Me.optPrePay, "بقيه ماههاي تا آخر سال محاسبه نمي شوند")
        Me.optPrePay.UseVisualStyleBackColor = False
        '
        'm_save
        '
        Me.m_save.BackColor = System.Drawing.SystemColors.Control
        Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
        Me.m_save.Location = New System.Drawing.Point(432, 496)
        Me.m_save.Name = "m_save"
        Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_save.Size = New System.Drawing.Size(81, 29)
        Me.m_save.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.m_save, "محاسبه")
        Me.m_save.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(18, 495)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(81, 29)
        Me.m_exit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'OptCalcTypeKar
        '
        Me.OptCalcTypeKar.BackColor = System.Drawing.SystemColors.Control
        Me.OptCalcTypeKar.Checked = True
        Me.OptCalcTypeKar.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptCalcTypeKar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptCalcTypeKar.ForeColor = System.Drawing.Color.Black
        Me.OptCalcTypeKar.Location = New System.Drawing.Point(127, 11)
        Me.OptCalcTypeKar.Name = "OptCalcTypeKar"
        Me.OptCalcTypeKar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptCalcTypeKar.Size = New System.Drawing.Size(368, 28)
        Me.OptCalcTypeKar.TabIndex = 21
        Me.OptCalcTypeKar.TabStop = True
        Me.OptCalcTypeKar.Text = "برمبنای کارکرد واقعی"
        Me.ToolTip1.SetToolTip(Me.OptCalcTypeKar, "در این صورت کارکرد شخص بر اساس ساعت های کارکرد واقعی محاسبه می گردد که در این ص" &
        "ورت غیبت و عوامل کاهنده کارکرد تاثیر گزار می باشند")
        Me.OptCalcTypeKar.UseVisualStyleBackColor = False
        '
        'OptCalcTypeEmp
        '
        Me.OptCalcTypeEmp.BackColor = System.Drawing.SystemColors.Control
        Me.OptCalcTypeEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptCalcTypeEmp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptCalcTypeEmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptCalcTypeEmp.Location = New System.Drawing.Point(122, 33)
        Me.OptCalcTypeEmp.Name = "OptCalcTypeEmp"
        Me.OptCalcTypeEmp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptCalcTypeEmp.Size = New System.Drawing.Size(373, 28)
        Me.OptCalcTypeEmp.TabIndex = 20
        Me.OptCalcTypeEmp.TabStop = True
        Me.OptCalcTypeEmp.Text = "بر مبنای تاریخ استخدام"
        Me.ToolTip1.SetToolTip(Me.OptCalcTypeEmp, "در اینصورت کارکرد شخص بر مبنای تاریخ استخدام شخص تا کنون محاسبه می گردد و غیبت" &
        " و عوامل کاهنده کارکرد تاثیری ندارند")
        Me.OptCalcTypeEmp.UseVisualStyleBackColor = False
        '
        'OptCalcTypeEmpKar
        '
        Me.OptCalcTypeEmpKar.BackColor = System.Drawing.SystemColors.Control
        Me.OptCalcTypeEmpKar.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptCalcTypeEmpKar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptCalcTypeEmpKar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptCalcTypeEmpKar.Location = New System.Drawing.Point(122, 57)
        Me.OptCalcTypeEmpKar.Name = "OptCalcTypeEmpKar"
        Me.OptCalcTypeEmpKar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptCalcTypeEmpKar.Size = New System.Drawing.Size(373, 28)
        Me.OptCalcTypeEmpKar.TabIndex = 25
        Me.OptCalcTypeEmpKar.TabStop = True
        Me.OptCalcTypeEmpKar.Text = "بر مبنای تاریخ استخدام و کسر کار"
        Me.ToolTip1.SetToolTip(Me.OptCalcTypeEmpKar, "در اینصورت مبنای محاسبه کارکرد تاریخ استخدام است که فقط غیبت از آن کسر می گردد " &
        "نه عوامل کاهنده دیگر")
        Me.OptCalcTypeEmpKar.UseVisualStyleBackColor = False
        '
        'OptGiftsave
        '
        Me.OptGiftsave.BackColor = System.Drawing.SystemColors.Control
        Me.OptGiftsave.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptGiftsave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OptGiftsave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptGiftsave.Location = New System.Drawing.Point(205, 71)
        Me.OptGiftsave.Name = "OptGiftsave"
        Me.OptGiftsave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptGiftsave.Size = New System.Drawing.Size(290, 28)
        Me.OptGiftsave.TabIndex = 16
        Me.OptGiftsave.TabStop = True
        Me.OptGiftsave.Text = "کارکرد فقط ماه انتخاب شده (ذخیره عیدی)"
        Me.ToolTip1.SetToolTip(Me.OptGiftsave, "بقيه ماههاي تا آخر سال كامل حساب مي شوند")
        Me.OptGiftsave.UseVisualStyleBackColor = False
        '
        'ChkRound
        '
        Me.ChkRound.BackColor = System.Drawing.Color.Transparent
        Me.ChkRound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRound.Checked = True
        Me.ChkRound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRound.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkRound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkRound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkRound.Location = New System.Drawing.Point(293, 473)
        Me.ChkRound.Name = "ChkRound"
        Me.ChkRound.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRound.Size = New System.Drawing.Size(261, 20)
        Me.ChkRound.TabIndex = 22
        Me.ChkRound.Text = "مبلغ خالص عيدي روند شود"
        Me.ChkRound.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.ChkWithFish)
        Me.Frame2.Controls.Add(Me.ChkIndepend)
        Me.Frame2.Controls.Add(Me.OptWithFish)
        Me.Frame2.Controls.Add(Me.OptIndepend)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(23, 239)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(531, 84)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        Me.Frame2.Text = " نوع پرداخت"
        '
        'ChkWithFish
        '
        Me.ChkWithFish.BackColor = System.Drawing.SystemColors.Control
        Me.ChkWithFish.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkWithFish.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkWithFish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkWithFish.Location = New System.Drawing.Point(49, 15)
        Me.ChkWithFish.Name = "ChkWithFish"
        Me.ChkWithFish.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkWithFish.Size = New System.Drawing.Size(134, 26)
        Me.ChkWithFish.TabIndex = 24
        Me.ChkWithFish.UseVisualStyleBackColor = False
        '
        'ChkIndepend
        '
        Me.ChkIndepend.BackColor = System.Drawing.SystemColors.Control
        Me.ChkIndepend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkIndepend.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkIndepend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkIndepend.Location = New System.Drawing.Point(49, 38)
        Me.ChkIndepend.Name = "ChkIndepend"
        Me.ChkIndepend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkIndepend.Size = New System.Drawing.Size(19, 26)
        Me.ChkIndepend.TabIndex = 23
        Me.ChkIndepend.UseVisualStyleBackColor = False
        '
        'MaxTax
        '
        Me.MaxTax.AcceptsReturn = True
        Me.MaxTax.BackColor = System.Drawing.Color.White
        Me.MaxTax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaxTax.ForeColor = System.Drawing.Color.Blue
        Me.MaxTax.Location = New System.Drawing.Point(45, 74)
        Me.MaxTax.MaxLength = 9
        Me.MaxTax.Name = "MaxTax"
        Me.MaxTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxTax.Size = New System.Drawing.Size(95, 21)
        Me.MaxTax.TabIndex = 16
        Me.MaxTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.OptGiftsave)
        Me.Frame1.Controls.Add(Me.OptAll)
        Me.Frame1.Controls.Add(Me.optPrePay)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(23, 97)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(531, 126)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "  بر مبناي  "
        '
        'EmpType
        '
        Me.EmpType.BackColor = System.Drawing.SystemColors.Window
        Me.EmpType.Cursor = System.Windows.Forms.Cursors.Default
        Me.EmpType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmpType.Enabled = False
        Me.EmpType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EmpType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EmpType.Location = New System.Drawing.Point(3, 16)
        Me.EmpType.Name = "EmpType"
        Me.EmpType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmpType.Size = New System.Drawing.Size(109, 21)
        Me.EmpType.TabIndex = 3
        Me.EmpType.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(147, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = ": محاسبه ذخیره عیدی"
        '
        'ChkGiftStored
        '
        Me.ChkGiftStored.BackColor = System.Drawing.SystemColors.Control
        Me.ChkGiftStored.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGiftStored.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkGiftStored.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkGiftStored.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkGiftStored.Location = New System.Drawing.Point(118, 12)
        Me.ChkGiftStored.Name = "ChkGiftStored"
        Me.ChkGiftStored.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGiftStored.Size = New System.Drawing.Size(22, 25)
        Me.ChkGiftStored.TabIndex = 12
        Me.ChkGiftStored.Text = "Check1"
        Me.ChkGiftStored.UseVisualStyleBackColor = False
        '
        'MaxGift
        '
        Me.MaxGift.AcceptsReturn = True
        Me.MaxGift.BackColor = System.Drawing.Color.White
        Me.MaxGift.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxGift.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaxGift.ForeColor = System.Drawing.Color.Blue
        Me.MaxGift.Location = New System.Drawing.Point(45, 49)
        Me.MaxGift.MaxLength = 10
        Me.MaxGift.Name = "MaxGift"
        Me.MaxGift.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxGift.Size = New System.Drawing.Size(95, 21)
        Me.MaxGift.TabIndex = 2
        Me.MaxGift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'yeeaar
        '
        Me.yeeaar.AcceptsReturn = True
        Me.yeeaar.BackColor = System.Drawing.Color.White
        Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.yeeaar.Location = New System.Drawing.Point(479, 12)
        Me.yeeaar.MaxLength = 0
        Me.yeeaar.Name = "yeeaar"
        Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.yeeaar.Size = New System.Drawing.Size(34, 23)
        Me.yeeaar.TabIndex = 0
        Me.yeeaar.Text = "1378"
        Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(327, 14)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Moonth.Size = New System.Drawing.Size(93, 21)
        Me.Moonth.TabIndex = 1
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.Blue
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Enabled = False
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(429, 499)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(81, 29)
        Me.Command1.TabIndex = 25
        Me.Command1.Text = "محاسبه"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.Red
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Enabled = False
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(15, 498)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(81, 29)
        Me.Command2.TabIndex = 26
        Me.Command2.Text = "محاسبه"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(152, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(112, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = " مبلغ معاف از ماليات  : "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(18, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "ريال"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(18, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "ريال"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(150, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "( سه ماه حداقل حقوق )"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(264, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "حداكثر مبلغ عيدي: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(519, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = ": سال"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(426, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ": ماه"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.OptCalcTypeEmpKar)
        Me.GroupBox1.Controls.Add(Me.OptCalcTypeKar)
        Me.GroupBox1.Controls.Add(Me.OptCalcTypeEmp)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(23, 340)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(531, 90)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مبنای کارکرد"
        '
        'frmGift
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkRound)
        Me.Controls.Add(Me.EmpType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ChkGiftStored)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MaxTax)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MaxGift)
        Me.Controls.Add(Me.yeeaar)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.m_save)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(149, 111)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGift"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "محاسبه عيدي"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents OptCalcTypeKar As System.Windows.Forms.RadioButton
    Public WithEvents OptCalcTypeEmpKar As System.Windows.Forms.RadioButton
    Public WithEvents OptCalcTypeEmp As System.Windows.Forms.RadioButton
    Public WithEvents OptGiftsave As System.Windows.Forms.RadioButton
#End Region 
End Class
