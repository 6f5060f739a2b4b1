<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServices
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
	Public WithEvents SaleFee As System.Windows.Forms.TextBox
	Public WithEvents Fee3 As System.Windows.Forms.TextBox
	Public WithEvents Fee2 As System.Windows.Forms.TextBox
	Public WithEvents StandardFee As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents chkBound As System.Windows.Forms.CheckBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents GoodCode As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Ratio As System.Windows.Forms.TextBox
	Public WithEvents SecondUnit As System.Windows.Forms.TextBox
	Public WithEvents chkStandard As System.Windows.Forms.CheckBox
	Public WithEvents CountUnit As System.Windows.Forms.TextBox
	Public WithEvents CatCode As System.Windows.Forms.TextBox
	Public WithEvents CatName As System.Windows.Forms.TextBox
	Public WithEvents GoodName As System.Windows.Forms.TextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdIns As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cmbCatCode As System.Windows.Forms.ComboBox
	Friend WithEvents dcmArz3 As System.Windows.Forms.ComboBox
	Friend WithEvents dcmArz2 As System.Windows.Forms.ComboBox
	Friend WithEvents dcmSaleArz As System.Windows.Forms.ComboBox
	Friend WithEvents adcGoodSource As System.Windows.Forms.BindingSource
	Friend WithEvents adcGood As System.Windows.Forms.BindingNavigator
	Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
	Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents adcGoodCatSource As System.Windows.Forms.BindingSource
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServices))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.dcmArz3 = New System.Windows.Forms.ComboBox
        Me.dcmArz2 = New System.Windows.Forms.ComboBox
        Me.dcmSaleArz = New System.Windows.Forms.ComboBox
        Me.SaleFee = New System.Windows.Forms.TextBox
        Me.Fee3 = New System.Windows.Forms.TextBox
        Me.Fee2 = New System.Windows.Forms.TextBox
        Me.StandardFee = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkBound = New System.Windows.Forms.CheckBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.GoodCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Ratio = New System.Windows.Forms.TextBox
        Me.SecondUnit = New System.Windows.Forms.TextBox
        Me.chkStandard = New System.Windows.Forms.CheckBox
        Me.CountUnit = New System.Windows.Forms.TextBox
        Me.CatCode = New System.Windows.Forms.TextBox
        Me.CatName = New System.Windows.Forms.TextBox
        Me.GoodName = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdIns = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbCatCode = New System.Windows.Forms.ComboBox
        Me.adcGoodSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcGood = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.adcGoodCatSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.adcGoodSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcGood.SuspendLayout()
        CType(Me.adcGoodCatSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.dcmArz3)
        Me.Frame1.Controls.Add(Me.dcmArz2)
        Me.Frame1.Controls.Add(Me.dcmSaleArz)
        Me.Frame1.Controls.Add(Me.SaleFee)
        Me.Frame1.Controls.Add(Me.Fee3)
        Me.Frame1.Controls.Add(Me.Fee2)
        Me.Frame1.Controls.Add(Me.StandardFee)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(88, 184)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(377, 105)
        Me.Frame1.TabIndex = 25
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "نرخ"
        '
        'dcmArz3
        '
        Me.dcmArz3.DisplayMember = "AName"
        Me.dcmArz3.FormattingEnabled = True
        Me.dcmArz3.Location = New System.Drawing.Point(140, 70)
        Me.dcmArz3.Name = "dcmArz3"
        Me.dcmArz3.Size = New System.Drawing.Size(88, 24)
        Me.dcmArz3.TabIndex = 40
        Me.dcmArz3.ValueMember = "ACode"
        '
        'dcmArz2
        '
        Me.dcmArz2.DisplayMember = "AName"
        Me.dcmArz2.FormattingEnabled = True
        Me.dcmArz2.Location = New System.Drawing.Point(140, 46)
        Me.dcmArz2.Name = "dcmArz2"
        Me.dcmArz2.Size = New System.Drawing.Size(88, 24)
        Me.dcmArz2.TabIndex = 39
        Me.dcmArz2.ValueMember = "ACode"
        '
        'dcmSaleArz
        '
        Me.dcmSaleArz.DisplayMember = "AName"
        Me.dcmSaleArz.FormattingEnabled = True
        Me.dcmSaleArz.Location = New System.Drawing.Point(8, 16)
        Me.dcmSaleArz.Name = "dcmSaleArz"
        Me.dcmSaleArz.Size = New System.Drawing.Size(66, 24)
        Me.dcmSaleArz.TabIndex = 38
        Me.dcmSaleArz.ValueMember = "ACode"
        '
        'SaleFee
        '
        Me.SaleFee.AcceptsReturn = True
        Me.SaleFee.BackColor = System.Drawing.SystemColors.Window
        Me.SaleFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SaleFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SaleFee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SaleFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SaleFee.Location = New System.Drawing.Point(80, 16)
        Me.SaleFee.MaxLength = 13
        Me.SaleFee.Name = "SaleFee"
        Me.SaleFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaleFee.Size = New System.Drawing.Size(73, 22)
        Me.SaleFee.TabIndex = 36
        Me.SaleFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fee3
        '
        Me.Fee3.AcceptsReturn = True
        Me.Fee3.BackColor = System.Drawing.SystemColors.Window
        Me.Fee3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fee3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fee3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Fee3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fee3.Location = New System.Drawing.Point(232, 72)
        Me.Fee3.MaxLength = 13
        Me.Fee3.Name = "Fee3"
        Me.Fee3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fee3.Size = New System.Drawing.Size(89, 22)
        Me.Fee3.TabIndex = 30
        Me.Fee3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Fee2
        '
        Me.Fee2.AcceptsReturn = True
        Me.Fee2.BackColor = System.Drawing.SystemColors.Window
        Me.Fee2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fee2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fee2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Fee2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fee2.Location = New System.Drawing.Point(232, 48)
        Me.Fee2.MaxLength = 13
        Me.Fee2.Name = "Fee2"
        Me.Fee2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fee2.Size = New System.Drawing.Size(89, 22)
        Me.Fee2.TabIndex = 29
        Me.Fee2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StandardFee
        '
        Me.StandardFee.AcceptsReturn = True
        Me.StandardFee.BackColor = System.Drawing.SystemColors.Window
        Me.StandardFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StandardFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.StandardFee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.StandardFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.StandardFee.Location = New System.Drawing.Point(248, 16)
        Me.StandardFee.MaxLength = 13
        Me.StandardFee.Name = "StandardFee"
        Me.StandardFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StandardFee.Size = New System.Drawing.Size(73, 22)
        Me.StandardFee.TabIndex = 27
        Me.StandardFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(328, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(35, 14)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = " سوم"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(320, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(29, 14)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = " دوم"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(168, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(41, 14)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = " فروش"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(216, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(26, 14)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "ريال"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(320, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(57, 14)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = " استاندارد"
        '
        'chkBound
        '
        Me.chkBound.BackColor = System.Drawing.SystemColors.Control
        Me.chkBound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBound.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkBound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBound.Location = New System.Drawing.Point(32, 8)
        Me.chkBound.Name = "chkBound"
        Me.chkBound.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBound.Size = New System.Drawing.Size(129, 17)
        Me.chkBound.TabIndex = 24
        Me.chkBound.Text = "نمايش بصورت پيوسته"
        Me.chkBound.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdHelp)
        Me.Frame3.Controls.Add(Me.GoodCode)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(88, 32)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(377, 49)
        Me.Frame3.TabIndex = 14
        Me.Frame3.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(336, 16)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(17, 17)
        Me.cmdHelp.TabIndex = 18
        Me.cmdHelp.Text = "؟"
        Me.cmdHelp.UseVisualStyleBackColor = False
        Me.cmdHelp.Visible = False
        '
        'GoodCode
        '
        Me.GoodCode.AcceptsReturn = True
        Me.GoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.GoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodCode.Enabled = False
        Me.GoodCode.ForeColor = System.Drawing.Color.Black
        Me.GoodCode.Location = New System.Drawing.Point(128, 16)
        Me.GoodCode.MaxLength = 20
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoodCode.Size = New System.Drawing.Size(129, 22)
        Me.GoodCode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(272, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = ": كد خدمات"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Ratio)
        Me.Frame2.Controls.Add(Me.SecondUnit)
        Me.Frame2.Controls.Add(Me.chkStandard)
        Me.Frame2.Controls.Add(Me.CountUnit)
        Me.Frame2.Controls.Add(Me.CatCode)
        Me.Frame2.Controls.Add(Me.CatName)
        Me.Frame2.Controls.Add(Me.GoodName)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(88, 72)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(377, 115)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        '
        'Ratio
        '
        Me.Ratio.AcceptsReturn = True
        Me.Ratio.BackColor = System.Drawing.SystemColors.Window
        Me.Ratio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ratio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ratio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Ratio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ratio.Location = New System.Drawing.Point(184, 88)
        Me.Ratio.MaxLength = 13
        Me.Ratio.Name = "Ratio"
        Me.Ratio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ratio.Size = New System.Drawing.Size(89, 20)
        Me.Ratio.TabIndex = 6
        '
        'SecondUnit
        '
        Me.SecondUnit.AcceptsReturn = True
        Me.SecondUnit.BackColor = System.Drawing.SystemColors.Window
        Me.SecondUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondUnit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SecondUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SecondUnit.Location = New System.Drawing.Point(8, 64)
        Me.SecondUnit.MaxLength = 13
        Me.SecondUnit.Name = "SecondUnit"
        Me.SecondUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondUnit.Size = New System.Drawing.Size(89, 20)
        Me.SecondUnit.TabIndex = 5
        Me.SecondUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkStandard
        '
        Me.chkStandard.BackColor = System.Drawing.SystemColors.Control
        Me.chkStandard.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStandard.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStandard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkStandard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStandard.Location = New System.Drawing.Point(104, 16)
        Me.chkStandard.Name = "chkStandard"
        Me.chkStandard.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkStandard.Size = New System.Drawing.Size(89, 17)
        Me.chkStandard.TabIndex = 7
        Me.chkStandard.Text = "استاندارد پذير"
        Me.chkStandard.UseVisualStyleBackColor = False
        Me.chkStandard.Visible = False
        '
        'CountUnit
        '
        Me.CountUnit.AcceptsReturn = True
        Me.CountUnit.BackColor = System.Drawing.SystemColors.Window
        Me.CountUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CountUnit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CountUnit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CountUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CountUnit.Location = New System.Drawing.Point(184, 64)
        Me.CountUnit.MaxLength = 20
        Me.CountUnit.Name = "CountUnit"
        Me.CountUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CountUnit.Size = New System.Drawing.Size(89, 20)
        Me.CountUnit.TabIndex = 4
        Me.CountUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CatCode
        '
        Me.CatCode.AcceptsReturn = True
        Me.CatCode.BackColor = System.Drawing.SystemColors.Window
        Me.CatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CatCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CatCode.Enabled = False
        Me.CatCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CatCode.ForeColor = System.Drawing.Color.Black
        Me.CatCode.Location = New System.Drawing.Point(248, 16)
        Me.CatCode.MaxLength = 2
        Me.CatCode.Name = "CatCode"
        Me.CatCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CatCode.Size = New System.Drawing.Size(25, 20)
        Me.CatCode.TabIndex = 2
        '
        'CatName
        '
        Me.CatName.AcceptsReturn = True
        Me.CatName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CatName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CatName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CatName.Enabled = False
        Me.CatName.ForeColor = System.Drawing.Color.Black
        Me.CatName.Location = New System.Drawing.Point(56, 16)
        Me.CatName.MaxLength = 30
        Me.CatName.Name = "CatName"
        Me.CatName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CatName.Size = New System.Drawing.Size(185, 15)
        Me.CatName.TabIndex = 19
        Me.CatName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GoodName
        '
        Me.GoodName.AcceptsReturn = True
        Me.GoodName.BackColor = System.Drawing.SystemColors.Window
        Me.GoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GoodName.Location = New System.Drawing.Point(8, 40)
        Me.GoodName.MaxLength = 60
        Me.GoodName.Name = "GoodName"
        Me.GoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoodName.Size = New System.Drawing.Size(265, 20)
        Me.GoodName.TabIndex = 3
        Me.GoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(280, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(91, 16)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = ": نسبت دوم به اول"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(112, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = ": واحد دوم"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(280, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = ":  طبقه "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(280, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = ": شرح خدمات"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(280, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(74, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = ": واحد شمارش"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdExit)
        Me.Frame4.Controls.Add(Me.cmdDel)
        Me.Frame4.Controls.Add(Me.cmdIns)
        Me.Frame4.Controls.Add(Me.cmdSave)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 40)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(89, 251)
        Me.Frame4.TabIndex = 11
        Me.Frame4.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(8, 192)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(65, 25)
        Me.cmdExit.TabIndex = 12
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Location = New System.Drawing.Point(8, 128)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(65, 25)
        Me.cmdDel.TabIndex = 10
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Location = New System.Drawing.Point(8, 88)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(65, 25)
        Me.cmdIns.TabIndex = 9
        Me.cmdIns.Text = "اضافه"
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(8, 32)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(65, 25)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(416, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = ":  طبقه "
        '
        'cmbCatCode
        '
        Me.cmbCatCode.DataSource = Me.adcGoodCatSource
        Me.cmbCatCode.DisplayMember = "CatName"
        Me.cmbCatCode.FormattingEnabled = True
        Me.cmbCatCode.Location = New System.Drawing.Point(168, 2)
        Me.cmbCatCode.Name = "cmbCatCode"
        Me.cmbCatCode.Size = New System.Drawing.Size(242, 23)
        Me.cmbCatCode.TabIndex = 27
        Me.cmbCatCode.ValueMember = "CatCode"
        '
        'adcGoodSource
        '
        '
        'adcGood
        '
        Me.adcGood.AddNewItem = Nothing
        Me.adcGood.AutoSize = False
        Me.adcGood.BindingSource = Me.adcGoodSource
        Me.adcGood.CountItem = Me.BindingNavigatorCountItem
        Me.adcGood.DeleteItem = Nothing
        Me.adcGood.Dock = System.Windows.Forms.DockStyle.None
        Me.adcGood.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcGood.Location = New System.Drawing.Point(8, 292)
        Me.adcGood.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcGood.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcGood.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcGood.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcGood.Name = "adcGood"
        Me.adcGood.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcGood.Size = New System.Drawing.Size(457, 33)
        Me.adcGood.TabIndex = 38
        Me.adcGood.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 30)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 30)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 30)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 33)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 30)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 30)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'adcGoodCatSource
        '
        '
        'frmServices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(478, 323)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcGood)
        Me.Controls.Add(Me.cmbCatCode)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.chkBound)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Label6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(102, 141)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServices"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفي خدمات"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.adcGoodSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcGood.ResumeLayout(False)
        Me.adcGood.PerformLayout()
        CType(Me.adcGoodCatSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
