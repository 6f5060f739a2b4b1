<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGRDBchild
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
	Public WithEvents goodcode As System.Windows.Forms.TextBox
	Public WithEvents stock As System.Windows.Forms.TextBox
	Public WithEvents secondamount As System.Windows.Forms.TextBox
	Public WithEvents unitsratio As System.Windows.Forms.TextBox
	Public WithEvents amount As System.Windows.Forms.TextBox
	Public WithEvents fee As System.Windows.Forms.TextBox
	Public WithEvents price As System.Windows.Forms.TextBox
	Public WithEvents rowdesc As System.Windows.Forms.TextBox
	Public WithEvents okbutton As System.Windows.Forms.Button
	Public WithEvents canselbutton As System.Windows.Forms.Button
	Public WithEvents compflag As System.Windows.Forms.CheckBox
	Public WithEvents itemdesc1 As System.Windows.Forms.TextBox
	Public WithEvents itemdesc2 As System.Windows.Forms.TextBox
	Public WithEvents itemdesc3 As System.Windows.Forms.TextBox
	Public WithEvents itemdesc4 As System.Windows.Forms.TextBox
	Public WithEvents subjectlable As System.Windows.Forms.Label
	Public WithEvents rowid As System.Windows.Forms.Label
	Public WithEvents goodname As System.Windows.Forms.Label
	Public WithEvents countunit As System.Windows.Forms.Label
	Public WithEvents secondunit As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGRDBchild))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.itemdesc5 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.goodcode = New System.Windows.Forms.TextBox()
        Me.stock = New System.Windows.Forms.TextBox()
        Me.secondamount = New System.Windows.Forms.TextBox()
        Me.unitsratio = New System.Windows.Forms.TextBox()
        Me.amount = New System.Windows.Forms.TextBox()
        Me.fee = New System.Windows.Forms.TextBox()
        Me.price = New System.Windows.Forms.TextBox()
        Me.rowdesc = New System.Windows.Forms.TextBox()
        Me.okbutton = New System.Windows.Forms.Button()
        Me.canselbutton = New System.Windows.Forms.Button()
        Me.compflag = New System.Windows.Forms.CheckBox()
        Me.itemdesc1 = New System.Windows.Forms.TextBox()
        Me.itemdesc2 = New System.Windows.Forms.TextBox()
        Me.itemdesc3 = New System.Windows.Forms.TextBox()
        Me.itemdesc4 = New System.Windows.Forms.TextBox()
        Me.subjectlable = New System.Windows.Forms.Label()
        Me.rowid = New System.Windows.Forms.Label()
        Me.goodname = New System.Windows.Forms.Label()
        Me.countunit = New System.Windows.Forms.Label()
        Me.secondunit = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.itemdesc5)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.goodcode)
        Me.Frame1.Controls.Add(Me.stock)
        Me.Frame1.Controls.Add(Me.secondamount)
        Me.Frame1.Controls.Add(Me.unitsratio)
        Me.Frame1.Controls.Add(Me.amount)
        Me.Frame1.Controls.Add(Me.fee)
        Me.Frame1.Controls.Add(Me.price)
        Me.Frame1.Controls.Add(Me.rowdesc)
        Me.Frame1.Controls.Add(Me.okbutton)
        Me.Frame1.Controls.Add(Me.canselbutton)
        Me.Frame1.Controls.Add(Me.compflag)
        Me.Frame1.Controls.Add(Me.itemdesc1)
        Me.Frame1.Controls.Add(Me.itemdesc2)
        Me.Frame1.Controls.Add(Me.itemdesc3)
        Me.Frame1.Controls.Add(Me.itemdesc4)
        Me.Frame1.Controls.Add(Me.subjectlable)
        Me.Frame1.Controls.Add(Me.rowid)
        Me.Frame1.Controls.Add(Me.goodname)
        Me.Frame1.Controls.Add(Me.countunit)
        Me.Frame1.Controls.Add(Me.secondunit)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(0, -1)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(409, 352)
        Me.Frame1.TabIndex = 15
        '
        'itemdesc5
        '
        Me.itemdesc5.AcceptsReturn = True
        Me.itemdesc5.BackColor = System.Drawing.SystemColors.Window
        Me.itemdesc5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.itemdesc5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.itemdesc5.Location = New System.Drawing.Point(88, 288)
        Me.itemdesc5.MaxLength = 0
        Me.itemdesc5.Name = "itemdesc5"
        Me.itemdesc5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itemdesc5.Size = New System.Drawing.Size(233, 21)
        Me.itemdesc5.TabIndex = 35
        Me.itemdesc5.Tag = "12"
        Me.itemdesc5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(330, 292)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Tag = "10"
        Me.Label9.Text = ":شرح 5 اقلام"
        '
        'goodcode
        '
        Me.goodcode.AcceptsReturn = True
        Me.goodcode.BackColor = System.Drawing.SystemColors.Window
        Me.goodcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.goodcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.goodcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.goodcode.Location = New System.Drawing.Point(247, 40)
        Me.goodcode.MaxLength = 0
        Me.goodcode.Name = "goodcode"
        Me.goodcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.goodcode.Size = New System.Drawing.Size(74, 21)
        Me.goodcode.TabIndex = 0
        Me.goodcode.Tag = "2"
        '
        'stock
        '
        Me.stock.AcceptsReturn = True
        Me.stock.BackColor = System.Drawing.SystemColors.Window
        Me.stock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.stock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.stock.Location = New System.Drawing.Point(224, 64)
        Me.stock.MaxLength = 0
        Me.stock.Name = "stock"
        Me.stock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.stock.Size = New System.Drawing.Size(97, 21)
        Me.stock.TabIndex = 14
        Me.stock.Tag = "3"
        '
        'secondamount
        '
        Me.secondamount.AcceptsReturn = True
        Me.secondamount.BackColor = System.Drawing.SystemColors.Window
        Me.secondamount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.secondamount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.secondamount.Location = New System.Drawing.Point(224, 88)
        Me.secondamount.MaxLength = 0
        Me.secondamount.Name = "secondamount"
        Me.secondamount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.secondamount.Size = New System.Drawing.Size(97, 21)
        Me.secondamount.TabIndex = 1
        Me.secondamount.Tag = "4"
        '
        'unitsratio
        '
        Me.unitsratio.AcceptsReturn = True
        Me.unitsratio.BackColor = System.Drawing.SystemColors.Window
        Me.unitsratio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.unitsratio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.unitsratio.Location = New System.Drawing.Point(16, 88)
        Me.unitsratio.MaxLength = 0
        Me.unitsratio.Name = "unitsratio"
        Me.unitsratio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.unitsratio.Size = New System.Drawing.Size(73, 21)
        Me.unitsratio.TabIndex = 2
        Me.unitsratio.Tag = "5"
        '
        'amount
        '
        Me.amount.AcceptsReturn = True
        Me.amount.BackColor = System.Drawing.SystemColors.Window
        Me.amount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.amount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.amount.Location = New System.Drawing.Point(224, 112)
        Me.amount.MaxLength = 0
        Me.amount.Name = "amount"
        Me.amount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.amount.Size = New System.Drawing.Size(97, 21)
        Me.amount.TabIndex = 3
        Me.amount.Tag = "6"
        '
        'fee
        '
        Me.fee.AcceptsReturn = True
        Me.fee.BackColor = System.Drawing.SystemColors.Window
        Me.fee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.fee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fee.Location = New System.Drawing.Point(224, 136)
        Me.fee.MaxLength = 0
        Me.fee.Name = "fee"
        Me.fee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fee.Size = New System.Drawing.Size(97, 21)
        Me.fee.TabIndex = 4
        Me.fee.Tag = "7"
        '
        'price
        '
        Me.price.AcceptsReturn = True
        Me.price.BackColor = System.Drawing.SystemColors.Window
        Me.price.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.price.ForeColor = System.Drawing.SystemColors.WindowText
        Me.price.Location = New System.Drawing.Point(16, 131)
        Me.price.MaxLength = 0
        Me.price.Name = "price"
        Me.price.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.price.Size = New System.Drawing.Size(73, 21)
        Me.price.TabIndex = 5
        Me.price.Tag = "8"
        '
        'rowdesc
        '
        Me.rowdesc.AcceptsReturn = True
        Me.rowdesc.BackColor = System.Drawing.SystemColors.Window
        Me.rowdesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rowdesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rowdesc.Location = New System.Drawing.Point(88, 216)
        Me.rowdesc.MaxLength = 0
        Me.rowdesc.Name = "rowdesc"
        Me.rowdesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rowdesc.Size = New System.Drawing.Size(233, 21)
        Me.rowdesc.TabIndex = 8
        Me.rowdesc.Tag = "13"
        Me.rowdesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'okbutton
        '
        Me.okbutton.BackColor = System.Drawing.SystemColors.Control
        Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
        Me.okbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.okbutton.Location = New System.Drawing.Point(8, 216)
        Me.okbutton.Name = "okbutton"
        Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.okbutton.Size = New System.Drawing.Size(65, 25)
        Me.okbutton.TabIndex = 11
        Me.okbutton.Tag = "14"
        Me.okbutton.Text = "تائيد"
        Me.okbutton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.okbutton.UseVisualStyleBackColor = False
        '
        'canselbutton
        '
        Me.canselbutton.BackColor = System.Drawing.SystemColors.Control
        Me.canselbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.canselbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.canselbutton.Image = CType(resources.GetObject("canselbutton.Image"), System.Drawing.Image)
        Me.canselbutton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.canselbutton.Location = New System.Drawing.Point(8, 258)
        Me.canselbutton.Name = "canselbutton"
        Me.canselbutton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.canselbutton.Size = New System.Drawing.Size(65, 25)
        Me.canselbutton.TabIndex = 12
        Me.canselbutton.TabStop = False
        Me.canselbutton.Tag = "15"
        Me.canselbutton.Text = "انصراف"
        Me.canselbutton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.canselbutton.UseVisualStyleBackColor = False
        '
        'compflag
        '
        Me.compflag.BackColor = System.Drawing.SystemColors.Control
        Me.compflag.Cursor = System.Windows.Forms.Cursors.Default
        Me.compflag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.compflag.Location = New System.Drawing.Point(296, 8)
        Me.compflag.Name = "compflag"
        Me.compflag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.compflag.Size = New System.Drawing.Size(17, 33)
        Me.compflag.TabIndex = 13
        Me.compflag.Tag = "1"
        Me.compflag.UseVisualStyleBackColor = False
        '
        'itemdesc1
        '
        Me.itemdesc1.AcceptsReturn = True
        Me.itemdesc1.BackColor = System.Drawing.SystemColors.Window
        Me.itemdesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.itemdesc1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.itemdesc1.Location = New System.Drawing.Point(88, 168)
        Me.itemdesc1.MaxLength = 0
        Me.itemdesc1.Name = "itemdesc1"
        Me.itemdesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itemdesc1.Size = New System.Drawing.Size(233, 21)
        Me.itemdesc1.TabIndex = 6
        Me.itemdesc1.Tag = "9"
        Me.itemdesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemdesc2
        '
        Me.itemdesc2.AcceptsReturn = True
        Me.itemdesc2.BackColor = System.Drawing.SystemColors.Window
        Me.itemdesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.itemdesc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.itemdesc2.Location = New System.Drawing.Point(88, 192)
        Me.itemdesc2.MaxLength = 0
        Me.itemdesc2.Name = "itemdesc2"
        Me.itemdesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itemdesc2.Size = New System.Drawing.Size(233, 21)
        Me.itemdesc2.TabIndex = 7
        Me.itemdesc2.Tag = "10"
        Me.itemdesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemdesc3
        '
        Me.itemdesc3.AcceptsReturn = True
        Me.itemdesc3.BackColor = System.Drawing.SystemColors.Window
        Me.itemdesc3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.itemdesc3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.itemdesc3.Location = New System.Drawing.Point(88, 240)
        Me.itemdesc3.MaxLength = 0
        Me.itemdesc3.Name = "itemdesc3"
        Me.itemdesc3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itemdesc3.Size = New System.Drawing.Size(233, 21)
        Me.itemdesc3.TabIndex = 9
        Me.itemdesc3.Tag = "11"
        Me.itemdesc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemdesc4
        '
        Me.itemdesc4.AcceptsReturn = True
        Me.itemdesc4.BackColor = System.Drawing.SystemColors.Window
        Me.itemdesc4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.itemdesc4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.itemdesc4.Location = New System.Drawing.Point(88, 264)
        Me.itemdesc4.MaxLength = 0
        Me.itemdesc4.Name = "itemdesc4"
        Me.itemdesc4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itemdesc4.Size = New System.Drawing.Size(233, 21)
        Me.itemdesc4.TabIndex = 10
        Me.itemdesc4.Tag = "12"
        Me.itemdesc4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'subjectlable
        '
        Me.subjectlable.BackColor = System.Drawing.SystemColors.Control
        Me.subjectlable.Cursor = System.Windows.Forms.Cursors.Default
        Me.subjectlable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.subjectlable.Location = New System.Drawing.Point(120, 8)
        Me.subjectlable.Name = "subjectlable"
        Me.subjectlable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.subjectlable.Size = New System.Drawing.Size(81, 25)
        Me.subjectlable.TabIndex = 33
        '
        'rowid
        '
        Me.rowid.BackColor = System.Drawing.SystemColors.Control
        Me.rowid.Cursor = System.Windows.Forms.Cursors.Default
        Me.rowid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rowid.Location = New System.Drawing.Point(184, 8)
        Me.rowid.Name = "rowid"
        Me.rowid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rowid.Size = New System.Drawing.Size(25, 17)
        Me.rowid.TabIndex = 32
        '
        'goodname
        '
        Me.goodname.BackColor = System.Drawing.SystemColors.Window
        Me.goodname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.goodname.Cursor = System.Windows.Forms.Cursors.Default
        Me.goodname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.goodname.Location = New System.Drawing.Point(16, 40)
        Me.goodname.Name = "goodname"
        Me.goodname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.goodname.Size = New System.Drawing.Size(233, 21)
        Me.goodname.TabIndex = 31
        Me.goodname.Tag = "2"
        '
        'countunit
        '
        Me.countunit.BackColor = System.Drawing.SystemColors.Control
        Me.countunit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.countunit.Cursor = System.Windows.Forms.Cursors.Default
        Me.countunit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.countunit.Location = New System.Drawing.Point(136, 112)
        Me.countunit.Name = "countunit"
        Me.countunit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.countunit.Size = New System.Drawing.Size(81, 17)
        Me.countunit.TabIndex = 30
        Me.countunit.Tag = "5"
        '
        'secondunit
        '
        Me.secondunit.BackColor = System.Drawing.SystemColors.Control
        Me.secondunit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.secondunit.Cursor = System.Windows.Forms.Cursors.Default
        Me.secondunit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.secondunit.Location = New System.Drawing.Point(136, 88)
        Me.secondunit.Name = "secondunit"
        Me.secondunit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.secondunit.Size = New System.Drawing.Size(81, 17)
        Me.secondunit.TabIndex = 29
        Me.secondunit.Tag = "4"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(328, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Tag = "1"
        Me.Label1.Text = "نام معتبر"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(336, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Tag = "2"
        Me.Label2.Text = "كد كالا"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(328, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "موجودي"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(328, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "مقدار فرعي "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(96, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "نسبت"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(328, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "مقداراصلي"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(336, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "نرخ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(99, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "قيمت"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(336, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Tag = "11"
        Me.Label12.Text = "ملاحظات"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(328, 171)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Tag = "7"
        Me.Label13.Text = ":شرح اقلام 1"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(328, 195)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Tag = "8"
        Me.Label14.Text = ":شرح اقلام 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(328, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Tag = "9"
        Me.Label3.Text = ":شرح 3 اقلام"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(328, 267)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Tag = "10"
        Me.Label6.Text = ":شرح 4 اقلام"
        '
        'frmGRDBchild
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 365)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGRDBchild"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "جدول اقلام كالا"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents itemdesc5 As TextBox
    Public WithEvents Label9 As Label
#End Region
End Class
