<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvVerify_Generate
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdTagGen As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents SerialCheck As System.Windows.Forms.CheckBox
    Public WithEvents FeeType2 As System.Windows.Forms.ComboBox
    Public WithEvents FeeType As System.Windows.Forms.ComboBox
    Public WithEvents chkGoodCodeTag As System.Windows.Forms.CheckBox
    Public WithEvents txtTGGoodCode As System.Windows.Forms.TextBox
    Public WithEvents _optTagGen_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optTagGen_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents chkFee As System.Windows.Forms.CheckBox
    Public WithEvents Fee As System.Windows.Forms.TextBox
    Public WithEvents chkStock As System.Windows.Forms.CheckBox
    Public WithEvents stock As System.Windows.Forms.TextBox
    Public WithEvents chkUsed As System.Windows.Forms.CheckBox
    Public WithEvents chkGoodCode As System.Windows.Forms.CheckBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Month_Renamed As System.Windows.Forms.ComboBox
    Public WithEvents Financyear As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Public WithEvents txtCount As System.Windows.Forms.TextBox
    Public WithEvents txtRatio As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cmdShow As System.Windows.Forms.Button
    Public WithEvents txtFilter As System.Windows.Forms.TextBox
    Public WithEvents cmdFilter As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public WithEvents optTagGen As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvVerify_Generate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdTagGen = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdFilter = New System.Windows.Forms.Button()
        Me.CmdIns = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.SerialCheck = New System.Windows.Forms.CheckBox()
        Me.FeeType2 = New System.Windows.Forms.ComboBox()
        Me.FeeType = New System.Windows.Forms.ComboBox()
        Me.chkGoodCodeTag = New System.Windows.Forms.CheckBox()
        Me.txtTGGoodCode = New System.Windows.Forms.TextBox()
        Me._optTagGen_1 = New System.Windows.Forms.RadioButton()
        Me._optTagGen_0 = New System.Windows.Forms.RadioButton()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.chkFee = New System.Windows.Forms.CheckBox()
        Me.Fee = New System.Windows.Forms.TextBox()
        Me.chkStock = New System.Windows.Forms.CheckBox()
        Me.stock = New System.Windows.Forms.TextBox()
        Me.chkUsed = New System.Windows.Forms.CheckBox()
        Me.chkGoodCode = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cmbInv = New System.Windows.Forms.ComboBox()
        Me.Month_Renamed = New System.Windows.Forms.ComboBox()
        Me.Financyear = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbSockState = New System.Windows.Forms.ComboBox()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.txtRatio = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.optTagGen = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.optTagGen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(74, 14)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(49, 30)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.TabStop = False
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ذخيره")
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Visible = False
        '
        'cmdTagGen
        '
        Me.cmdTagGen.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTagGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTagGen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTagGen.Image = CType(resources.GetObject("cmdTagGen.Image"), System.Drawing.Image)
        Me.cmdTagGen.Location = New System.Drawing.Point(130, 14)
        Me.cmdTagGen.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdTagGen.Name = "cmdTagGen"
        Me.cmdTagGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTagGen.Size = New System.Drawing.Size(53, 30)
        Me.cmdTagGen.TabIndex = 2
        Me.cmdTagGen.TabStop = False
        Me.cmdTagGen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagGen, "توليد تگ")
        Me.cmdTagGen.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(14, 14)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(55, 30)
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.TabStop = False
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShow.Image = CType(resources.GetObject("cmdShow.Image"), System.Drawing.Image)
        Me.cmdShow.Location = New System.Drawing.Point(874, 45)
        Me.cmdShow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShow.Size = New System.Drawing.Size(41, 30)
        Me.cmdShow.TabIndex = 0
        Me.cmdShow.TabStop = False
        Me.cmdShow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdShow, "بازيابي")
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'cmdFilter
        '
        Me.cmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFilter.Image = CType(resources.GetObject("cmdFilter.Image"), System.Drawing.Image)
        Me.cmdFilter.Location = New System.Drawing.Point(874, 13)
        Me.cmdFilter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFilter.Size = New System.Drawing.Size(41, 30)
        Me.cmdFilter.TabIndex = 1
        Me.cmdFilter.TabStop = False
        Me.cmdFilter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdFilter, "اعمال فيلتر")
        Me.cmdFilter.UseVisualStyleBackColor = False
        Me.cmdFilter.Visible = False
        '
        'CmdIns
        '
        Me.CmdIns.Image = CType(resources.GetObject("CmdIns.Image"), System.Drawing.Image)
        Me.CmdIns.Location = New System.Drawing.Point(12, 48)
        Me.CmdIns.Name = "CmdIns"
        Me.CmdIns.Size = New System.Drawing.Size(40, 26)
        Me.CmdIns.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.CmdIns, "اضافه کردن ردیف کالا با موجودی صفر")
        Me.CmdIns.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdSave)
        Me.Frame2.Controls.Add(Me.SerialCheck)
        Me.Frame2.Controls.Add(Me.cmdTagGen)
        Me.Frame2.Controls.Add(Me.cmdExit)
        Me.Frame2.Controls.Add(Me.FeeType2)
        Me.Frame2.Controls.Add(Me.FeeType)
        Me.Frame2.Controls.Add(Me.chkGoodCodeTag)
        Me.Frame2.Controls.Add(Me.txtTGGoodCode)
        Me.Frame2.Controls.Add(Me._optTagGen_1)
        Me.Frame2.Controls.Add(Me._optTagGen_0)
        Me.Frame2.Controls.Add(Me.txtGoodCode)
        Me.Frame2.Controls.Add(Me.chkFee)
        Me.Frame2.Controls.Add(Me.Fee)
        Me.Frame2.Controls.Add(Me.chkStock)
        Me.Frame2.Controls.Add(Me.stock)
        Me.Frame2.Controls.Add(Me.chkUsed)
        Me.Frame2.Controls.Add(Me.chkGoodCode)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Line2)
        Me.Frame2.Controls.Add(Me.Line1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 389)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(921, 48)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        '
        'SerialCheck
        '
        Me.SerialCheck.BackColor = System.Drawing.SystemColors.Control
        Me.SerialCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SerialCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.SerialCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SerialCheck.Location = New System.Drawing.Point(501, 48)
        Me.SerialCheck.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SerialCheck.Name = "SerialCheck"
        Me.SerialCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SerialCheck.Size = New System.Drawing.Size(81, 16)
        Me.SerialCheck.TabIndex = 4
        Me.SerialCheck.Text = "سرى ساخت"
        Me.SerialCheck.UseVisualStyleBackColor = False
        '
        'FeeType2
        '
        Me.FeeType2.BackColor = System.Drawing.SystemColors.Window
        Me.FeeType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FeeType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FeeType2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FeeType2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FeeType2.Items.AddRange(New Object() {"في فروش", "في اول", "في دوم", "في استاندارد", "في ميانگين"})
        Me.FeeType2.Location = New System.Drawing.Point(408, 144)
        Me.FeeType2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FeeType2.Name = "FeeType2"
        Me.FeeType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FeeType2.Size = New System.Drawing.Size(63, 23)
        Me.FeeType2.TabIndex = 16
        '
        'FeeType
        '
        Me.FeeType.BackColor = System.Drawing.SystemColors.Window
        Me.FeeType.Cursor = System.Windows.Forms.Cursors.Default
        Me.FeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FeeType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FeeType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FeeType.Items.AddRange(New Object() {"في فروش", "في اول", "في دوم", "في استاندارد", "في ميانگين"})
        Me.FeeType.Location = New System.Drawing.Point(488, 121)
        Me.FeeType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FeeType.Name = "FeeType"
        Me.FeeType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FeeType.Size = New System.Drawing.Size(63, 23)
        Me.FeeType.TabIndex = 14
        '
        'chkGoodCodeTag
        '
        Me.chkGoodCodeTag.BackColor = System.Drawing.SystemColors.Control
        Me.chkGoodCodeTag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGoodCodeTag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGoodCodeTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGoodCodeTag.Location = New System.Drawing.Point(296, 80)
        Me.chkGoodCodeTag.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkGoodCodeTag.Name = "chkGoodCodeTag"
        Me.chkGoodCodeTag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGoodCodeTag.Size = New System.Drawing.Size(57, 16)
        Me.chkGoodCodeTag.TabIndex = 13
        Me.chkGoodCodeTag.Text = "كد كالا "
        Me.chkGoodCodeTag.UseVisualStyleBackColor = False
        '
        'txtTGGoodCode
        '
        Me.txtTGGoodCode.AcceptsReturn = True
        Me.txtTGGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtTGGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTGGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTGGoodCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTGGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTGGoodCode.Location = New System.Drawing.Point(200, 80)
        Me.txtTGGoodCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTGGoodCode.MaxLength = 0
        Me.txtTGGoodCode.Name = "txtTGGoodCode"
        Me.txtTGGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTGGoodCode.Size = New System.Drawing.Size(73, 20)
        Me.txtTGGoodCode.TabIndex = 12
        Me.txtTGGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_optTagGen_1
        '
        Me._optTagGen_1.BackColor = System.Drawing.SystemColors.Control
        Me._optTagGen_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._optTagGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTagGen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTagGen.SetIndex(Me._optTagGen_1, CType(1, Short))
        Me._optTagGen_1.Location = New System.Drawing.Point(368, 80)
        Me._optTagGen_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._optTagGen_1.Name = "_optTagGen_1"
        Me._optTagGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTagGen_1.Size = New System.Drawing.Size(89, 17)
        Me._optTagGen_1.TabIndex = 10
        Me._optTagGen_1.TabStop = True
        Me._optTagGen_1.Text = "موجودي دار"
        Me._optTagGen_1.UseVisualStyleBackColor = False
        '
        '_optTagGen_0
        '
        Me._optTagGen_0.BackColor = System.Drawing.SystemColors.Control
        Me._optTagGen_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._optTagGen_0.Checked = True
        Me._optTagGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTagGen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTagGen.SetIndex(Me._optTagGen_0, CType(0, Short))
        Me._optTagGen_0.Location = New System.Drawing.Point(472, 80)
        Me._optTagGen_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._optTagGen_0.Name = "_optTagGen_0"
        Me._optTagGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTagGen_0.Size = New System.Drawing.Size(105, 17)
        Me._optTagGen_0.TabIndex = 9
        Me._optTagGen_0.TabStop = True
        Me._optTagGen_0.Text = "همه كالاها"
        Me._optTagGen_0.UseVisualStyleBackColor = False
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCode.Location = New System.Drawing.Point(96, 121)
        Me.txtGoodCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtGoodCode.MaxLength = 0
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(73, 20)
        Me.txtGoodCode.TabIndex = 7
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkFee
        '
        Me.chkFee.BackColor = System.Drawing.SystemColors.Control
        Me.chkFee.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFee.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFee.Location = New System.Drawing.Point(552, 121)
        Me.chkFee.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkFee.Name = "chkFee"
        Me.chkFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFee.Size = New System.Drawing.Size(17, 16)
        Me.chkFee.TabIndex = 6
        Me.chkFee.UseVisualStyleBackColor = False
        '
        'Fee
        '
        Me.Fee.AcceptsReturn = True
        Me.Fee.BackColor = System.Drawing.SystemColors.Window
        Me.Fee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Fee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fee.Location = New System.Drawing.Point(328, 121)
        Me.Fee.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Fee.MaxLength = 0
        Me.Fee.Name = "Fee"
        Me.Fee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fee.Size = New System.Drawing.Size(113, 20)
        Me.Fee.TabIndex = 5
        Me.Fee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkStock
        '
        Me.chkStock.BackColor = System.Drawing.SystemColors.Control
        Me.chkStock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStock.Location = New System.Drawing.Point(552, 144)
        Me.chkStock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkStock.Name = "chkStock"
        Me.chkStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStock.Size = New System.Drawing.Size(17, 16)
        Me.chkStock.TabIndex = 4
        Me.chkStock.UseVisualStyleBackColor = False
        '
        'stock
        '
        Me.stock.AcceptsReturn = True
        Me.stock.BackColor = System.Drawing.SystemColors.Window
        Me.stock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.stock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.stock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.stock.Location = New System.Drawing.Point(248, 144)
        Me.stock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.stock.MaxLength = 0
        Me.stock.Name = "stock"
        Me.stock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.stock.Size = New System.Drawing.Size(113, 20)
        Me.stock.TabIndex = 3
        Me.stock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkUsed
        '
        Me.chkUsed.BackColor = System.Drawing.SystemColors.Control
        Me.chkUsed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUsed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUsed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUsed.Location = New System.Drawing.Point(28, 52)
        Me.chkUsed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkUsed.Name = "chkUsed"
        Me.chkUsed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUsed.Size = New System.Drawing.Size(93, 16)
        Me.chkUsed.TabIndex = 3
        Me.chkUsed.Text = "كالاهاي غير راكد"
        Me.chkUsed.UseVisualStyleBackColor = False
        '
        'chkGoodCode
        '
        Me.chkGoodCode.BackColor = System.Drawing.SystemColors.Control
        Me.chkGoodCode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGoodCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGoodCode.Location = New System.Drawing.Point(176, 121)
        Me.chkGoodCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkGoodCode.Name = "chkGoodCode"
        Me.chkGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGoodCode.Size = New System.Drawing.Size(57, 16)
        Me.chkGoodCode.TabIndex = 1
        Me.chkGoodCode.Text = "كد كالا "
        Me.chkGoodCode.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(360, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(44, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "بالاتر از"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(472, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "موجودي بر اساس"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(408, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(44, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "بالاتر از"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(576, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(57, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "شمارش براي"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(97, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(61, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "توليد تگ براي"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.Window
        Me.Line2.Location = New System.Drawing.Point(0, 112)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(640, 1)
        Me.Line2.TabIndex = 23
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.Window
        Me.Line1.Location = New System.Drawing.Point(0, 79)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(640, 1)
        Me.Line1.TabIndex = 24
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmbInv)
        Me.Frame3.Controls.Add(Me.Month_Renamed)
        Me.Frame3.Controls.Add(Me.Financyear)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(1, 0)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(920, 49)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        '
        'cmbInv
        '
        Me.cmbInv.DisplayMember = "InvName"
        Me.cmbInv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbInv.FormattingEnabled = True
        Me.cmbInv.Location = New System.Drawing.Point(682, 16)
        Me.cmbInv.Name = "cmbInv"
        Me.cmbInv.Size = New System.Drawing.Size(185, 21)
        Me.cmbInv.TabIndex = 0
        Me.cmbInv.TabStop = False
        Me.cmbInv.ValueMember = "InvCode"
        '
        'Month_Renamed
        '
        Me.Month_Renamed.BackColor = System.Drawing.SystemColors.Info
        Me.Month_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Month_Renamed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Month_Renamed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Month_Renamed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Month_Renamed.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.Month_Renamed.Location = New System.Drawing.Point(273, 17)
        Me.Month_Renamed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Month_Renamed.Name = "Month_Renamed"
        Me.Month_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Month_Renamed.Size = New System.Drawing.Size(87, 21)
        Me.Month_Renamed.TabIndex = 1
        Me.Month_Renamed.TabStop = False
        '
        'Financyear
        '
        Me.Financyear.AcceptsReturn = True
        Me.Financyear.BackColor = System.Drawing.SystemColors.Control
        Me.Financyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Financyear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Financyear.Enabled = False
        Me.Financyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Financyear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Financyear.Location = New System.Drawing.Point(24, 17)
        Me.Financyear.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Financyear.MaxLength = 0
        Me.Financyear.Name = "Financyear"
        Me.Financyear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Financyear.Size = New System.Drawing.Size(41, 21)
        Me.Financyear.TabIndex = 2
        Me.Financyear.TabStop = False
        Me.Financyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(72, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(61, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "سال مالي:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(364, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ماه:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(872, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(36, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "انبار:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.fgList)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(1, 44)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(920, 231)
        Me.Frame5.TabIndex = 1
        Me.Frame5.TabStop = False
        '
        'fgList
        '
        Me.fgList.AllowFiltering = True
        Me.fgList.AutoClipboard = True
        Me.fgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 13
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.DragMode = C1.Win.C1FlexGrid.DragModeEnum.AutomaticCopy
        Me.fgList.DropMode = C1.Win.C1FlexGrid.DropModeEnum.Automatic
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(3, 11)
        Me.fgList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(911, 214)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 0
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.Label13)
        Me.Frame4.Controls.Add(Me.CmbSockState)
        Me.Frame4.Controls.Add(Me.chkSelectAll)
        Me.Frame4.Controls.Add(Me.txtCount)
        Me.Frame4.Controls.Add(Me.txtRatio)
        Me.Frame4.Controls.Add(Me.Label11)
        Me.Frame4.Controls.Add(Me.Label10)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(1, 270)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(920, 49)
        Me.Frame4.TabIndex = 2
        Me.Frame4.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(761, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(64, 17)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "موجودی:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbSockState
        '
        Me.CmbSockState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSockState.FormattingEnabled = True
        Me.CmbSockState.Items.AddRange(New Object() {"همه", "موجودی دار", "گردش دار موجودی صفر"})
        Me.CmbSockState.Location = New System.Drawing.Point(541, 16)
        Me.CmbSockState.Name = "CmbSockState"
        Me.CmbSockState.Size = New System.Drawing.Size(214, 24)
        Me.CmbSockState.TabIndex = 6
        '
        'chkSelectAll
        '
        Me.chkSelectAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelectAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelectAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelectAll.Location = New System.Drawing.Point(691, 15)
        Me.chkSelectAll.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSelectAll.Size = New System.Drawing.Size(151, 25)
        Me.chkSelectAll.TabIndex = 0
        Me.chkSelectAll.TabStop = False
        Me.chkSelectAll.Text = "انتخاب همه"
        Me.chkSelectAll.UseVisualStyleBackColor = False
        '
        'txtCount
        '
        Me.txtCount.AcceptsReturn = True
        Me.txtCount.BackColor = System.Drawing.SystemColors.Info
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCount.Location = New System.Drawing.Point(11, 18)
        Me.txtCount.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCount.MaxLength = 0
        Me.txtCount.Name = "txtCount"
        Me.txtCount.ReadOnly = True
        Me.txtCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCount.Size = New System.Drawing.Size(57, 21)
        Me.txtCount.TabIndex = 5
        Me.txtCount.TabStop = False
        Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRatio
        '
        Me.txtRatio.AcceptsReturn = True
        Me.txtRatio.BackColor = System.Drawing.SystemColors.Info
        Me.txtRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRatio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRatio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRatio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRatio.Location = New System.Drawing.Point(258, 18)
        Me.txtRatio.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRatio.MaxLength = 0
        Me.txtRatio.Name = "txtRatio"
        Me.txtRatio.ReadOnly = True
        Me.txtRatio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRatio.Size = New System.Drawing.Size(49, 21)
        Me.txtRatio.TabIndex = 2
        Me.txtRatio.TabStop = False
        Me.txtRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(72, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(133, 17)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "تعداد كالاهاي شمارش:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(219, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(33, 14)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "درصد"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(313, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(152, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ارزش نسبي كالاهاي شمارش:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.CmdIns)
        Me.Frame1.Controls.Add(Me.cmdShow)
        Me.Frame1.Controls.Add(Me.txtFilter)
        Me.Frame1.Controls.Add(Me.cmdFilter)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 310)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(921, 84)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Red
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Location = New System.Drawing.Point(278, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(500, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "ردیف تکراری در صودت یکسان بودن کالا و شماره بچ و سال بچ زرد رنگ نمایش داده می شو" & _
    "د و ثبت نمی گردد"
        '
        'txtFilter
        '
        Me.txtFilter.AcceptsReturn = True
        Me.txtFilter.BackColor = System.Drawing.SystemColors.Control
        Me.txtFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFilter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFilter.ForeColor = System.Drawing.Color.Blue
        Me.txtFilter.Location = New System.Drawing.Point(3, 11)
        Me.txtFilter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFilter.MaxLength = 0
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.ReadOnly = True
        Me.txtFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFilter.Size = New System.Drawing.Size(865, 21)
        Me.txtFilter.TabIndex = 2
        Me.txtFilter.TabStop = False
        Me.txtFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmInvVerify_Generate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(933, 447)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 32)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvVerify_Generate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ايجاد برگ شمارش انبارگرداني"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.optTagGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbInv As System.Windows.Forms.ComboBox
    Friend WithEvents CmdIns As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CmbSockState As System.Windows.Forms.ComboBox
End Class
