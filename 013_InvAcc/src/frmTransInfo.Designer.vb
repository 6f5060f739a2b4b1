<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransInfo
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents BarNo As System.Windows.Forms.TextBox
	Public WithEvents Cost As System.Windows.Forms.TextBox
	Public WithEvents Distance As System.Windows.Forms.TextBox
	Public WithEvents Driver As System.Windows.Forms.TextBox
	Public WithEvents Plak As System.Windows.Forms.TextBox
	Public WithEvents Machine As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransInfo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.BarNo = New System.Windows.Forms.TextBox()
        Me.Cost = New System.Windows.Forms.TextBox()
        Me.Distance = New System.Windows.Forms.TextBox()
        Me.Driver = New System.Windows.Forms.TextBox()
        Me.Plak = New System.Windows.Forms.TextBox()
        Me.Machine = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitSecound = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbTypeGroups = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.TxtRDNO = New System.Windows.Forms.TextBox()
        Me.txtFinancyear = New System.Windows.Forms.TextBox()
        Me.LblFinanceyear = New System.Windows.Forms.Label()
        Me.LblRdno = New System.Windows.Forms.Label()
        CType(Me.SplitSecound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitSecound.Panel1.SuspendLayout()
        Me.SplitSecound.Panel2.SuspendLayout()
        Me.SplitSecound.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.Location = New System.Drawing.Point(164, 17)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOK.Size = New System.Drawing.Size(122, 65)
        Me.cmdOK.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdOK, "تاييد")
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(36, 17)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(122, 65)
        Me.cmdCancel.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'BarNo
        '
        Me.BarNo.AcceptsReturn = True
        Me.BarNo.BackColor = System.Drawing.SystemColors.Window
        Me.BarNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BarNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BarNo.Enabled = False
        Me.BarNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BarNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BarNo.Location = New System.Drawing.Point(18, 214)
        Me.BarNo.Margin = New System.Windows.Forms.Padding(6)
        Me.BarNo.MaxLength = 0
        Me.BarNo.Name = "BarNo"
        Me.BarNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BarNo.Size = New System.Drawing.Size(460, 34)
        Me.BarNo.TabIndex = 11
        Me.BarNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cost
        '
        Me.Cost.AcceptsReturn = True
        Me.Cost.BackColor = System.Drawing.SystemColors.Window
        Me.Cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cost.Enabled = False
        Me.Cost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Cost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cost.Location = New System.Drawing.Point(18, 155)
        Me.Cost.Margin = New System.Windows.Forms.Padding(6)
        Me.Cost.MaxLength = 0
        Me.Cost.Name = "Cost"
        Me.Cost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cost.Size = New System.Drawing.Size(192, 34)
        Me.Cost.TabIndex = 10
        Me.Cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Distance
        '
        Me.Distance.AcceptsReturn = True
        Me.Distance.BackColor = System.Drawing.SystemColors.Window
        Me.Distance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Distance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance.Enabled = False
        Me.Distance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Distance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance.Location = New System.Drawing.Point(430, 155)
        Me.Distance.Margin = New System.Windows.Forms.Padding(6)
        Me.Distance.MaxLength = 0
        Me.Distance.Name = "Distance"
        Me.Distance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Distance.Size = New System.Drawing.Size(160, 34)
        Me.Distance.TabIndex = 9
        Me.Distance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Driver
        '
        Me.Driver.BackColor = System.Drawing.SystemColors.Window
        Me.Driver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Driver.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Driver.Enabled = False
        Me.Driver.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Driver.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Driver.Location = New System.Drawing.Point(18, 93)
        Me.Driver.Margin = New System.Windows.Forms.Padding(6)
        Me.Driver.Name = "Driver"
        Me.Driver.Size = New System.Drawing.Size(572, 34)
        Me.Driver.TabIndex = 8
        '
        'Plak
        '
        Me.Plak.AcceptsReturn = True
        Me.Plak.BackColor = System.Drawing.SystemColors.Window
        Me.Plak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Plak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Plak.Enabled = False
        Me.Plak.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Plak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Plak.Location = New System.Drawing.Point(18, 35)
        Me.Plak.Margin = New System.Windows.Forms.Padding(6)
        Me.Plak.MaxLength = 0
        Me.Plak.Name = "Plak"
        Me.Plak.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Plak.Size = New System.Drawing.Size(192, 34)
        Me.Plak.TabIndex = 7
        Me.Plak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Machine
        '
        Me.Machine.AcceptsReturn = True
        Me.Machine.BackColor = System.Drawing.SystemColors.Window
        Me.Machine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Machine.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Machine.Enabled = False
        Me.Machine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Machine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Machine.Location = New System.Drawing.Point(318, 32)
        Me.Machine.Margin = New System.Windows.Forms.Padding(6)
        Me.Machine.MaxLength = 0
        Me.Machine.Name = "Machine"
        Me.Machine.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Machine.Size = New System.Drawing.Size(272, 34)
        Me.Machine.TabIndex = 6
        Me.Machine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(222, 155)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(84, 29)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "هزينه :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(606, 155)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(105, 29)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "مسافت :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(498, 216)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(269, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "شماره بارنامه/گواهینامه :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(606, 93)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(83, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "راننده :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(218, 35)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(70, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "پلاك :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(606, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(98, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ماشين :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SplitSecound
        '
        Me.SplitSecound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitSecound.Location = New System.Drawing.Point(0, 0)
        Me.SplitSecound.Name = "SplitSecound"
        '
        'SplitSecound.Panel1
        '
        Me.SplitSecound.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitSecound.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitSecound.Panel2
        '
        Me.SplitSecound.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitSecound.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitSecound.Size = New System.Drawing.Size(1311, 336)
        Me.SplitSecound.SplitterDistance = 784
        Me.SplitSecound.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Plak)
        Me.GroupBox1.Controls.Add(Me.Machine)
        Me.GroupBox1.Controls.Add(Me.Cost)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.BarNo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Distance)
        Me.GroupBox1.Controls.Add(Me.Driver)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(784, 336)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اطلاعات حمل"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTypeGroups)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(523, 336)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اطلاعات تکمیلی"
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
        Me.cmbTypeGroups.Location = New System.Drawing.Point(3, 37)
        Me.cmbTypeGroups.Name = "cmbTypeGroups"
        Me.cmbTypeGroups.Size = New System.Drawing.Size(358, 35)
        Me.cmbTypeGroups.TabIndex = 17
        Me.cmbTypeGroups.Tag = "list"
        Me.cmbTypeGroups.ValueMember = "TGCode"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(370, 37)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(144, 29)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "تغییر نوع به :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitSecound)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.TxtRDNO)
        Me.SplitMain.Panel2.Controls.Add(Me.txtFinancyear)
        Me.SplitMain.Panel2.Controls.Add(Me.LblFinanceyear)
        Me.SplitMain.Panel2.Controls.Add(Me.LblRdno)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdCancel)
        Me.SplitMain.Panel2.Controls.Add(Me.cmdOK)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1311, 437)
        Me.SplitMain.SplitterDistance = 336
        Me.SplitMain.TabIndex = 14
        '
        'TxtRDNO
        '
        Me.TxtRDNO.Enabled = False
        Me.TxtRDNO.Location = New System.Drawing.Point(720, 30)
        Me.TxtRDNO.Margin = New System.Windows.Forms.Padding(6)
        Me.TxtRDNO.Name = "TxtRDNO"
        Me.TxtRDNO.Size = New System.Drawing.Size(156, 33)
        Me.TxtRDNO.TabIndex = 22
        '
        'txtFinancyear
        '
        Me.txtFinancyear.Enabled = False
        Me.txtFinancyear.Location = New System.Drawing.Point(1001, 30)
        Me.txtFinancyear.Margin = New System.Windows.Forms.Padding(6)
        Me.txtFinancyear.Name = "txtFinancyear"
        Me.txtFinancyear.Size = New System.Drawing.Size(156, 33)
        Me.txtFinancyear.TabIndex = 21
        '
        'LblFinanceyear
        '
        Me.LblFinanceyear.AutoSize = True
        Me.LblFinanceyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblFinanceyear.Location = New System.Drawing.Point(1173, 36)
        Me.LblFinanceyear.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LblFinanceyear.Name = "LblFinanceyear"
        Me.LblFinanceyear.Size = New System.Drawing.Size(123, 27)
        Me.LblFinanceyear.TabIndex = 20
        Me.LblFinanceyear.Text = "سال مالی :"
        '
        'LblRdno
        '
        Me.LblRdno.AutoSize = True
        Me.LblRdno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblRdno.Location = New System.Drawing.Point(892, 36)
        Me.LblRdno.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LblRdno.Name = "LblRdno"
        Me.LblRdno.Size = New System.Drawing.Size(94, 27)
        Me.LblRdno.TabIndex = 19
        Me.LblRdno.Text = "شماره  :"
        '
        'frmTransInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1311, 437)
        Me.Controls.Add(Me.SplitMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اطلاعات تکمیلی رسید / تحویل"
        Me.SplitSecound.Panel1.ResumeLayout(False)
        Me.SplitSecound.Panel2.ResumeLayout(False)
        CType(Me.SplitSecound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitSecound.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.Panel2.PerformLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents SplitSecound As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents TxtRDNO As System.Windows.Forms.TextBox
    Friend WithEvents txtFinancyear As System.Windows.Forms.TextBox
    Friend WithEvents LblFinanceyear As System.Windows.Forms.Label
    Friend WithEvents LblRdno As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbTypeGroups As System.Windows.Forms.ComboBox
#End Region
End Class
