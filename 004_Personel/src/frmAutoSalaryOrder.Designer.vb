<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoSalaryOrder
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
	Public WithEvents limitButton As System.Windows.Forms.Button
	Public WithEvents Sql As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents AutoDelay As System.Windows.Forms.CheckBox
	Public WithEvents OrderDesc As System.Windows.Forms.TextBox
	Public WithEvents OrderNo As System.Windows.Forms.TextBox
	Public WithEvents ActDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents OrderDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents CalcDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents ExpireDateStr As System.Windows.Forms.MaskedTextBox
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents l1 As System.Windows.Forms.GroupBox
	Public WithEvents txtemplevel As System.Windows.Forms.TextBox
	Public WithEvents txtBase As System.Windows.Forms.TextBox
	Public WithEvents txtGroup As System.Windows.Forms.TextBox
    Public WithEvents _salExp_12 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_2 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_3 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_10 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_11 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_7 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_8 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_9 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_5 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_4 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_6 As System.Windows.Forms.TextBox
    Public WithEvents _salExp_1 As System.Windows.Forms.TextBox
	Public WithEvents em As System.Windows.Forms.Label
	Public WithEvents Line8 As System.Windows.Forms.Label
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Line5 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _saldesc_1 As System.Windows.Forms.Label
	Public WithEvents _saldesc_6 As System.Windows.Forms.Label
	Public WithEvents _saldesc_4 As System.Windows.Forms.Label
	Public WithEvents _saldesc_5 As System.Windows.Forms.Label
	Public WithEvents _saldesc_8 As System.Windows.Forms.Label
	Public WithEvents _saldesc_7 As System.Windows.Forms.Label
	Public WithEvents _saldesc_9 As System.Windows.Forms.Label
	Public WithEvents _saldesc_11 As System.Windows.Forms.Label
	Public WithEvents _saldesc_10 As System.Windows.Forms.Label
	Public WithEvents _saldesc_2 As System.Windows.Forms.Label
	Public WithEvents _saldesc_3 As System.Windows.Forms.Label
	Public WithEvents _saldesc_12 As System.Windows.Forms.Label
	Public WithEvents l2 As System.Windows.Forms.GroupBox
	Public WithEvents exit_Renamed As System.Windows.Forms.Button
	Public WithEvents save As System.Windows.Forms.Button
	Public WithEvents l3 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents salExp As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents saldesc As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutoSalaryOrder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.exit_Renamed = New System.Windows.Forms.Button()
        Me.save = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.limitButton = New System.Windows.Forms.Button()
        Me.Sql = New System.Windows.Forms.Label()
        Me.l1 = New System.Windows.Forms.GroupBox()
        Me.OrderType = New System.Windows.Forms.ComboBox()
        Me.AutoDelay = New System.Windows.Forms.CheckBox()
        Me.OrderDesc = New System.Windows.Forms.TextBox()
        Me.OrderNo = New System.Windows.Forms.TextBox()
        Me.ActDate = New System.Windows.Forms.MaskedTextBox()
        Me.OrderDate = New System.Windows.Forms.MaskedTextBox()
        Me.CalcDate = New System.Windows.Forms.MaskedTextBox()
        Me.ExpireDateStr = New System.Windows.Forms.MaskedTextBox()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_8 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtemplevel = New System.Windows.Forms.TextBox()
        Me.txtBase = New System.Windows.Forms.TextBox()
        Me.txtGroup = New System.Windows.Forms.TextBox()
        Me._salExp_12 = New System.Windows.Forms.TextBox()
        Me._salExp_2 = New System.Windows.Forms.TextBox()
        Me._salExp_3 = New System.Windows.Forms.TextBox()
        Me._salExp_10 = New System.Windows.Forms.TextBox()
        Me._salExp_11 = New System.Windows.Forms.TextBox()
        Me._salExp_7 = New System.Windows.Forms.TextBox()
        Me._salExp_8 = New System.Windows.Forms.TextBox()
        Me._salExp_9 = New System.Windows.Forms.TextBox()
        Me._salExp_5 = New System.Windows.Forms.TextBox()
        Me._salExp_4 = New System.Windows.Forms.TextBox()
        Me._salExp_6 = New System.Windows.Forms.TextBox()
        Me._salExp_1 = New System.Windows.Forms.TextBox()
        Me.em = New System.Windows.Forms.Label()
        Me.Line8 = New System.Windows.Forms.Label()
        Me.Line7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Line5 = New System.Windows.Forms.Label()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Line3 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._saldesc_1 = New System.Windows.Forms.Label()
        Me._saldesc_6 = New System.Windows.Forms.Label()
        Me._saldesc_4 = New System.Windows.Forms.Label()
        Me._saldesc_5 = New System.Windows.Forms.Label()
        Me._saldesc_8 = New System.Windows.Forms.Label()
        Me._saldesc_7 = New System.Windows.Forms.Label()
        Me._saldesc_9 = New System.Windows.Forms.Label()
        Me._saldesc_11 = New System.Windows.Forms.Label()
        Me._saldesc_10 = New System.Windows.Forms.Label()
        Me._saldesc_2 = New System.Windows.Forms.Label()
        Me._saldesc_3 = New System.Windows.Forms.Label()
        Me._saldesc_12 = New System.Windows.Forms.Label()
        Me.l3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.salExp = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.saldesc = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.dtcOrderTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Frame1.SuspendLayout()
        Me.l1.SuspendLayout()
        Me.l2.SuspendLayout()
        Me.l3.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.salExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.saldesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtcOrderTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'exit_Renamed
        '
        Me.exit_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.exit_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.exit_Renamed.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exit_Renamed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.exit_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exit_Renamed.Image = CType(resources.GetObject("exit_Renamed.Image"), System.Drawing.Image)
        Me.exit_Renamed.Location = New System.Drawing.Point(57, 87)
        Me.exit_Renamed.Name = "exit_Renamed"
        Me.exit_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exit_Renamed.Size = New System.Drawing.Size(73, 41)
        Me.exit_Renamed.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.exit_Renamed, "خروج")
        Me.exit_Renamed.UseVisualStyleBackColor = False
        '
        'save
        '
        Me.save.BackColor = System.Drawing.SystemColors.Control
        Me.save.Cursor = System.Windows.Forms.Cursors.Default
        Me.save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.save.Image = CType(resources.GetObject("save.Image"), System.Drawing.Image)
        Me.save.Location = New System.Drawing.Point(57, 25)
        Me.save.Name = "save"
        Me.save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.save.Size = New System.Drawing.Size(73, 41)
        Me.save.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.save, "ثبت")
        Me.save.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.limitButton)
        Me.Frame1.Controls.Add(Me.Sql)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(185, 278)
        Me.Frame1.TabIndex = 63
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "   محدوده  "
        '
        'limitButton
        '
        Me.limitButton.BackColor = System.Drawing.SystemColors.Control
        Me.limitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.limitButton.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.limitButton.Location = New System.Drawing.Point(15, 16)
        Me.limitButton.Name = "limitButton"
        Me.limitButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.limitButton.Size = New System.Drawing.Size(153, 29)
        Me.limitButton.TabIndex = 64
        Me.limitButton.Text = "تغيير محدوده"
        Me.limitButton.UseVisualStyleBackColor = False
        '
        'Sql
        '
        Me.Sql.BackColor = System.Drawing.SystemColors.Control
        Me.Sql.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sql.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sql.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Sql.Location = New System.Drawing.Point(6, 48)
        Me.Sql.Name = "Sql"
        Me.Sql.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Sql.Size = New System.Drawing.Size(173, 217)
        Me.Sql.TabIndex = 65
        Me.Sql.Text = " همه كاركنان"
        Me.Sql.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l1
        '
        Me.l1.BackColor = System.Drawing.SystemColors.Control
        Me.l1.Controls.Add(Me.OrderType)
        Me.l1.Controls.Add(Me.AutoDelay)
        Me.l1.Controls.Add(Me.OrderDesc)
        Me.l1.Controls.Add(Me.OrderNo)
        Me.l1.Controls.Add(Me.ActDate)
        Me.l1.Controls.Add(Me.OrderDate)
        Me.l1.Controls.Add(Me.CalcDate)
        Me.l1.Controls.Add(Me.ExpireDateStr)
        Me.l1.Controls.Add(Me._Label1_6)
        Me.l1.Controls.Add(Me._Label1_8)
        Me.l1.Controls.Add(Me._Label1_9)
        Me.l1.Controls.Add(Me.Label9)
        Me.l1.Controls.Add(Me._Label1_5)
        Me.l1.Controls.Add(Me._Label1_2)
        Me.l1.Controls.Add(Me._Label1_1)
        Me.l1.Controls.Add(Me.Label14)
        Me.l1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l1.Location = New System.Drawing.Point(200, 8)
        Me.l1.Name = "l1"
        Me.l1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.l1.Size = New System.Drawing.Size(441, 158)
        Me.l1.TabIndex = 23
        Me.l1.TabStop = False
        '
        'OrderType
        '
        Me.OrderType.DisplayMember = "BaseDesc"
        Me.OrderType.FormattingEnabled = True
        Me.OrderType.Location = New System.Drawing.Point(186, 40)
        Me.OrderType.Name = "OrderType"
        Me.OrderType.Size = New System.Drawing.Size(168, 21)
        Me.OrderType.TabIndex = 61
        Me.OrderType.ValueMember = "BaseCode"
        '
        'AutoDelay
        '
        Me.AutoDelay.BackColor = System.Drawing.SystemColors.Control
        Me.AutoDelay.Checked = True
        Me.AutoDelay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoDelay.Location = New System.Drawing.Point(80, 120)
        Me.AutoDelay.Name = "AutoDelay"
        Me.AutoDelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AutoDelay.Size = New System.Drawing.Size(19, 19)
        Me.AutoDelay.TabIndex = 6
        Me.AutoDelay.Text = " محاسبه معوقه :"
        Me.AutoDelay.UseVisualStyleBackColor = False
        '
        'OrderDesc
        '
        Me.OrderDesc.AcceptsReturn = True
        Me.OrderDesc.BackColor = System.Drawing.SystemColors.Window
        Me.OrderDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderDesc.ForeColor = System.Drawing.Color.Black
        Me.OrderDesc.Location = New System.Drawing.Point(192, 80)
        Me.OrderDesc.MaxLength = 0
        Me.OrderDesc.Multiline = True
        Me.OrderDesc.Name = "OrderDesc"
        Me.OrderDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OrderDesc.Size = New System.Drawing.Size(233, 67)
        Me.OrderDesc.TabIndex = 7
        Me.OrderDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OrderNo
        '
        Me.OrderNo.AcceptsReturn = True
        Me.OrderNo.BackColor = System.Drawing.SystemColors.Window
        Me.OrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderNo.ForeColor = System.Drawing.Color.Black
        Me.OrderNo.Location = New System.Drawing.Point(232, 12)
        Me.OrderNo.MaxLength = 10
        Me.OrderNo.Name = "OrderNo"
        Me.OrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderNo.Size = New System.Drawing.Size(121, 21)
        Me.OrderNo.TabIndex = 0
        Me.OrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ActDate
        '
        Me.ActDate.AllowPromptAsInput = False
        Me.ActDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ActDate.Location = New System.Drawing.Point(16, 16)
        Me.ActDate.Mask = "####/##/##"
        Me.ActDate.Name = "ActDate"
        Me.ActDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActDate.Size = New System.Drawing.Size(81, 21)
        Me.ActDate.TabIndex = 2
        Me.ActDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'OrderDate
        '
        Me.OrderDate.AllowPromptAsInput = False
        Me.OrderDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderDate.Location = New System.Drawing.Point(16, 40)
        Me.OrderDate.Mask = "####/##/##"
        Me.OrderDate.Name = "OrderDate"
        Me.OrderDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderDate.Size = New System.Drawing.Size(81, 21)
        Me.OrderDate.TabIndex = 3
        Me.OrderDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'CalcDate
        '
        Me.CalcDate.AllowPromptAsInput = False
        Me.CalcDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CalcDate.Location = New System.Drawing.Point(16, 64)
        Me.CalcDate.Mask = "####/##"
        Me.CalcDate.Name = "CalcDate"
        Me.CalcDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalcDate.Size = New System.Drawing.Size(82, 21)
        Me.CalcDate.TabIndex = 4
        Me.CalcDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'ExpireDateStr
        '
        Me.ExpireDateStr.AllowPromptAsInput = False
        Me.ExpireDateStr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpireDateStr.Location = New System.Drawing.Point(16, 90)
        Me.ExpireDateStr.Mask = "####/##/##"
        Me.ExpireDateStr.Name = "ExpireDateStr"
        Me.ExpireDateStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpireDateStr.Size = New System.Drawing.Size(82, 21)
        Me.ExpireDateStr.TabIndex = 5
        Me.ExpireDateStr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.Transparent
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(104, 67)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(68, 13)
        Me._Label1_6.TabIndex = 60
        Me._Label1_6.Text = ": ماه محاسبه"
        '
        '_Label1_8
        '
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.Color.Transparent
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(104, 93)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(66, 13)
        Me._Label1_8.TabIndex = 59
        Me._Label1_8.Text = ": تاريخ انقضاء"
        '
        '_Label1_9
        '
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.Color.Transparent
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(104, 120)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(82, 13)
        Me._Label1_9.TabIndex = 58
        Me._Label1_9.Text = ": محاسبه معوقه"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(360, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(60, 14)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "نوع حكم :" & ChrW(8207) & " "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_5
        '
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.Color.Transparent
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(360, 63)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(61, 14)
        Me._Label1_5.TabIndex = 30
        Me._Label1_5.Text = ":شرح حكم"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(104, 19)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(60, 14)
        Me._Label1_2.TabIndex = 29
        Me._Label1_2.Text = ": تاريخ اجرا"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(104, 42)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(63, 14)
        Me._Label1_1.TabIndex = 28
        Me._Label1_1.Text = ": تاريخ حكم"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(359, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(78, 14)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = ": شماره حكم "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l2
        '
        Me.l2.BackColor = System.Drawing.SystemColors.Control
        Me.l2.Controls.Add(Me.Label4)
        Me.l2.Controls.Add(Me.txtemplevel)
        Me.l2.Controls.Add(Me.txtBase)
        Me.l2.Controls.Add(Me.txtGroup)
        Me.l2.Controls.Add(Me._salExp_12)
        Me.l2.Controls.Add(Me._salExp_2)
        Me.l2.Controls.Add(Me._salExp_3)
        Me.l2.Controls.Add(Me._salExp_10)
        Me.l2.Controls.Add(Me._salExp_11)
        Me.l2.Controls.Add(Me._salExp_7)
        Me.l2.Controls.Add(Me._salExp_8)
        Me.l2.Controls.Add(Me._salExp_9)
        Me.l2.Controls.Add(Me._salExp_5)
        Me.l2.Controls.Add(Me._salExp_4)
        Me.l2.Controls.Add(Me._salExp_6)
        Me.l2.Controls.Add(Me._salExp_1)
        Me.l2.Controls.Add(Me.em)
        Me.l2.Controls.Add(Me.Line8)
        Me.l2.Controls.Add(Me.Line7)
        Me.l2.Controls.Add(Me.Label2)
        Me.l2.Controls.Add(Me.Label23)
        Me.l2.Controls.Add(Me.Label24)
        Me.l2.Controls.Add(Me.Label25)
        Me.l2.Controls.Add(Me.Label26)
        Me.l2.Controls.Add(Me.Label27)
        Me.l2.Controls.Add(Me.Label28)
        Me.l2.Controls.Add(Me.Label29)
        Me.l2.Controls.Add(Me.Label30)
        Me.l2.Controls.Add(Me.Label31)
        Me.l2.Controls.Add(Me.Line6)
        Me.l2.Controls.Add(Me._Label1_4)
        Me.l2.Controls.Add(Me.Label32)
        Me.l2.Controls.Add(Me.Label19)
        Me.l2.Controls.Add(Me.Label18)
        Me.l2.Controls.Add(Me.Label17)
        Me.l2.Controls.Add(Me.Label16)
        Me.l2.Controls.Add(Me.Label15)
        Me.l2.Controls.Add(Me.Label12)
        Me.l2.Controls.Add(Me.Label11)
        Me.l2.Controls.Add(Me.Label10)
        Me.l2.Controls.Add(Me.Label8)
        Me.l2.Controls.Add(Me.Label6)
        Me.l2.Controls.Add(Me.Label7)
        Me.l2.Controls.Add(Me.Line5)
        Me.l2.Controls.Add(Me.Line4)
        Me.l2.Controls.Add(Me.Label5)
        Me.l2.Controls.Add(Me.Label3)
        Me.l2.Controls.Add(Me.Line3)
        Me.l2.Controls.Add(Me.Line2)
        Me.l2.Controls.Add(Me.Line1)
        Me.l2.Controls.Add(Me._Label1_3)
        Me.l2.Controls.Add(Me._saldesc_1)
        Me.l2.Controls.Add(Me._saldesc_6)
        Me.l2.Controls.Add(Me._saldesc_4)
        Me.l2.Controls.Add(Me._saldesc_5)
        Me.l2.Controls.Add(Me._saldesc_8)
        Me.l2.Controls.Add(Me._saldesc_7)
        Me.l2.Controls.Add(Me._saldesc_9)
        Me.l2.Controls.Add(Me._saldesc_11)
        Me.l2.Controls.Add(Me._saldesc_10)
        Me.l2.Controls.Add(Me._saldesc_2)
        Me.l2.Controls.Add(Me._saldesc_3)
        Me.l2.Controls.Add(Me._saldesc_12)
        Me.l2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l2.Location = New System.Drawing.Point(200, 167)
        Me.l2.Name = "l2"
        Me.l2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l2.Size = New System.Drawing.Size(441, 265)
        Me.l2.TabIndex = 25
        Me.l2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(57, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(25, 14)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "رتبه"
        '
        'txtemplevel
        '
        Me.txtemplevel.AcceptsReturn = True
        Me.txtemplevel.BackColor = System.Drawing.SystemColors.Window
        Me.txtemplevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtemplevel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtemplevel.ForeColor = System.Drawing.Color.Black
        Me.txtemplevel.Location = New System.Drawing.Point(137, 182)
        Me.txtemplevel.MaxLength = 0
        Me.txtemplevel.Name = "txtemplevel"
        Me.txtemplevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtemplevel.Size = New System.Drawing.Size(66, 21)
        Me.txtemplevel.TabIndex = 76
        Me.txtemplevel.Text = "em"
        '
        'txtBase
        '
        Me.txtBase.AcceptsReturn = True
        Me.txtBase.BackColor = System.Drawing.Color.White
        Me.txtBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBase.ForeColor = System.Drawing.Color.Black
        Me.txtBase.Location = New System.Drawing.Point(136, 136)
        Me.txtBase.MaxLength = 0
        Me.txtBase.Name = "txtBase"
        Me.txtBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBase.Size = New System.Drawing.Size(67, 21)
        Me.txtBase.TabIndex = 20
        Me.txtBase.Text = "bs"
        '
        'txtGroup
        '
        Me.txtGroup.AcceptsReturn = True
        Me.txtGroup.BackColor = System.Drawing.Color.White
        Me.txtGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroup.ForeColor = System.Drawing.Color.Black
        Me.txtGroup.Location = New System.Drawing.Point(136, 160)
        Me.txtGroup.MaxLength = 0
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroup.Size = New System.Drawing.Size(67, 21)
        Me.txtGroup.TabIndex = 21
        Me.txtGroup.Text = "gp"
        '
        '_salExp_12
        '
        Me._salExp_12.AcceptsReturn = True
        Me._salExp_12.BackColor = System.Drawing.Color.White
        Me._salExp_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_12.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_12, CType(12, Short))
        Me._salExp_12.Location = New System.Drawing.Point(136, 112)
        Me._salExp_12.MaxLength = 0
        Me._salExp_12.Name = "_salExp_12"
        Me._salExp_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_12.Size = New System.Drawing.Size(67, 21)
        Me._salExp_12.TabIndex = 19
        Me._salExp_12.Text = "s12"
        '
        '_salExp_2
        '
        Me._salExp_2.AcceptsReturn = True
        Me._salExp_2.BackColor = System.Drawing.Color.White
        Me._salExp_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_2.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_2, CType(2, Short))
        Me._salExp_2.Location = New System.Drawing.Point(360, 40)
        Me._salExp_2.MaxLength = 0
        Me._salExp_2.Name = "_salExp_2"
        Me._salExp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_2.Size = New System.Drawing.Size(67, 21)
        Me._salExp_2.TabIndex = 9
        Me._salExp_2.Text = "s2"
        '
        '_salExp_3
        '
        Me._salExp_3.AcceptsReturn = True
        Me._salExp_3.BackColor = System.Drawing.Color.White
        Me._salExp_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_3.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_3, CType(3, Short))
        Me._salExp_3.Location = New System.Drawing.Point(360, 64)
        Me._salExp_3.MaxLength = 0
        Me._salExp_3.Name = "_salExp_3"
        Me._salExp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_3.Size = New System.Drawing.Size(67, 21)
        Me._salExp_3.TabIndex = 10
        Me._salExp_3.Text = "s3"
        '
        '_salExp_10
        '
        Me._salExp_10.AcceptsReturn = True
        Me._salExp_10.BackColor = System.Drawing.Color.White
        Me._salExp_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_10.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_10, CType(10, Short))
        Me._salExp_10.Location = New System.Drawing.Point(136, 64)
        Me._salExp_10.MaxLength = 0
        Me._salExp_10.Name = "_salExp_10"
        Me._salExp_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_10.Size = New System.Drawing.Size(67, 21)
        Me._salExp_10.TabIndex = 17
        Me._salExp_10.Text = "s10"
        '
        '_salExp_11
        '
        Me._salExp_11.AcceptsReturn = True
        Me._salExp_11.BackColor = System.Drawing.Color.White
        Me._salExp_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_11.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_11, CType(11, Short))
        Me._salExp_11.Location = New System.Drawing.Point(136, 88)
        Me._salExp_11.MaxLength = 0
        Me._salExp_11.Name = "_salExp_11"
        Me._salExp_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_11.Size = New System.Drawing.Size(67, 21)
        Me._salExp_11.TabIndex = 18
        Me._salExp_11.Text = "s11"
        '
        '_salExp_7
        '
        Me._salExp_7.AcceptsReturn = True
        Me._salExp_7.BackColor = System.Drawing.Color.White
        Me._salExp_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_7.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_7, CType(7, Short))
        Me._salExp_7.Location = New System.Drawing.Point(360, 160)
        Me._salExp_7.MaxLength = 0
        Me._salExp_7.Name = "_salExp_7"
        Me._salExp_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_7.Size = New System.Drawing.Size(67, 21)
        Me._salExp_7.TabIndex = 14
        Me._salExp_7.Text = "s7"
        '
        '_salExp_8
        '
        Me._salExp_8.AcceptsReturn = True
        Me._salExp_8.BackColor = System.Drawing.Color.White
        Me._salExp_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_8.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_8, CType(8, Short))
        Me._salExp_8.Location = New System.Drawing.Point(136, 16)
        Me._salExp_8.MaxLength = 0
        Me._salExp_8.Name = "_salExp_8"
        Me._salExp_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_8.Size = New System.Drawing.Size(67, 21)
        Me._salExp_8.TabIndex = 15
        Me._salExp_8.Text = "s8"
        '
        '_salExp_9
        '
        Me._salExp_9.AcceptsReturn = True
        Me._salExp_9.BackColor = System.Drawing.Color.White
        Me._salExp_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_9.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_9, CType(9, Short))
        Me._salExp_9.Location = New System.Drawing.Point(136, 40)
        Me._salExp_9.MaxLength = 0
        Me._salExp_9.Name = "_salExp_9"
        Me._salExp_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_9.Size = New System.Drawing.Size(67, 21)
        Me._salExp_9.TabIndex = 16
        Me._salExp_9.Text = "s9"
        '
        '_salExp_5
        '
        Me._salExp_5.AcceptsReturn = True
        Me._salExp_5.BackColor = System.Drawing.Color.White
        Me._salExp_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_5.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_5, CType(5, Short))
        Me._salExp_5.Location = New System.Drawing.Point(360, 113)
        Me._salExp_5.MaxLength = 0
        Me._salExp_5.Name = "_salExp_5"
        Me._salExp_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_5.Size = New System.Drawing.Size(67, 21)
        Me._salExp_5.TabIndex = 12
        Me._salExp_5.Text = "s5"
        '
        '_salExp_4
        '
        Me._salExp_4.AcceptsReturn = True
        Me._salExp_4.BackColor = System.Drawing.Color.White
        Me._salExp_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_4.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_4, CType(4, Short))
        Me._salExp_4.Location = New System.Drawing.Point(360, 88)
        Me._salExp_4.MaxLength = 0
        Me._salExp_4.Name = "_salExp_4"
        Me._salExp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_4.Size = New System.Drawing.Size(67, 21)
        Me._salExp_4.TabIndex = 11
        Me._salExp_4.Text = "s4"
        '
        '_salExp_6
        '
        Me._salExp_6.AcceptsReturn = True
        Me._salExp_6.BackColor = System.Drawing.Color.White
        Me._salExp_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_6.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_6, CType(6, Short))
        Me._salExp_6.Location = New System.Drawing.Point(360, 137)
        Me._salExp_6.MaxLength = 0
        Me._salExp_6.Name = "_salExp_6"
        Me._salExp_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_6.Size = New System.Drawing.Size(67, 21)
        Me._salExp_6.TabIndex = 13
        Me._salExp_6.Text = "s6"
        '
        '_salExp_1
        '
        Me._salExp_1.AcceptsReturn = True
        Me._salExp_1.BackColor = System.Drawing.Color.White
        Me._salExp_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._salExp_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._salExp_1.ForeColor = System.Drawing.Color.Black
        Me.salExp.SetIndex(Me._salExp_1, CType(1, Short))
        Me._salExp_1.Location = New System.Drawing.Point(360, 16)
        Me._salExp_1.MaxLength = 0
        Me._salExp_1.Name = "_salExp_1"
        Me._salExp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._salExp_1.Size = New System.Drawing.Size(67, 21)
        Me._salExp_1.TabIndex = 8
        Me._salExp_1.Text = "s1"
        '
        'em
        '
        Me.em.BackColor = System.Drawing.SystemColors.Menu
        Me.em.Cursor = System.Windows.Forms.Cursors.Default
        Me.em.ForeColor = System.Drawing.Color.Black
        Me.em.Location = New System.Drawing.Point(101, 181)
        Me.em.Name = "em"
        Me.em.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.em.Size = New System.Drawing.Size(22, 17)
        Me.em.TabIndex = 77
        Me.em.Text = "em"
        Me.em.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line8
        '
        Me.Line8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line8.Location = New System.Drawing.Point(96, 208)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(1, 58)
        Me.Line8.TabIndex = 78
        '
        'Line7
        '
        Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line7.Location = New System.Drawing.Point(128, 208)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(1, 57)
        Me.Line7.TabIndex = 79
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(352, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(81, 20)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "فيلدهاي ديگر"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(101, 243)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(22, 17)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "cn"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(101, 210)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(22, 17)
        Me.Label24.TabIndex = 73
        Me.Label24.Text = "mt"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(101, 226)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(22, 17)
        Me.Label25.TabIndex = 72
        Me.Label25.Text = "mj"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 243)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(81, 17)
        Me.Label26.TabIndex = 71
        Me.Label26.Text = "تعداد فرزندان"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(16, 210)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(73, 17)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "وضعيت تاهل"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(16, 226)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(73, 17)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "وضعيت تجرد"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(135, 243)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(153, 17)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "0،1،2 (2 براي 2 فرزند يا بيشتر)"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(136, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(153, 17)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "1 متاهل 0 مجرد"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(136, 226)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(153, 17)
        Me.Label31.TabIndex = 66
        Me.Label31.Text = "1 مجرد 0 متاهل"
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.Location = New System.Drawing.Point(0, 206)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(440, 1)
        Me.Line6.TabIndex = 80
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_4.ForeColor = System.Drawing.Color.Black
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(56, 136)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(28, 14)
        Me._Label1_4.TabIndex = 62
        Me._Label1_4.Text = " پايه"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Menu
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(101, 136)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(22, 17)
        Me.Label32.TabIndex = 61
        Me.Label32.Text = "bs"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Menu
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(101, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(22, 17)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "gp"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Menu
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(101, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(22, 17)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "s11"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Menu
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(101, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(22, 17)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "s10"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Menu
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(101, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(22, 17)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "s9"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Menu
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(101, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(22, 17)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "s8"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Menu
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(325, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(22, 17)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "s7"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Menu
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(325, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(22, 17)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "s6"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Menu
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(325, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(22, 17)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "s5"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Menu
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(325, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(22, 17)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "s4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Menu
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(325, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(22, 17)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "s3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Menu
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(325, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(22, 17)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "s2"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line5
        '
        Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Location = New System.Drawing.Point(352, 8)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(1, 199)
        Me.Line5.TabIndex = 81
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Location = New System.Drawing.Point(320, 8)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 199)
        Me.Line4.TabIndex = 82
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Menu
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(101, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(22, 17)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "s12"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Menu
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(325, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(22, 17)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "s1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(128, 8)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 198)
        Me.Line3.TabIndex = 83
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(96, 8)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(1, 198)
        Me.Line2.TabIndex = 84
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.Window
        Me.Line1.Location = New System.Drawing.Point(216, 8)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1, 198)
        Me.Line1.TabIndex = 85
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_3.ForeColor = System.Drawing.Color.Black
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(56, 160)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(33, 14)
        Me._Label1_3.TabIndex = 44
        Me._Label1_3.Text = " گروه"
        '
        '_saldesc_1
        '
        Me._saldesc_1.AutoSize = True
        Me._saldesc_1.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_1.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_1, CType(1, Short))
        Me._saldesc_1.Location = New System.Drawing.Point(272, 16)
        Me._saldesc_1.Name = "_saldesc_1"
        Me._saldesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_1.Size = New System.Drawing.Size(46, 14)
        Me._saldesc_1.TabIndex = 43
        Me._saldesc_1.Text = "شرح 1 "
        Me._saldesc_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_6
        '
        Me._saldesc_6.AutoSize = True
        Me._saldesc_6.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_6.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_6, CType(6, Short))
        Me._saldesc_6.Location = New System.Drawing.Point(248, 136)
        Me._saldesc_6.Name = "_saldesc_6"
        Me._saldesc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_6.Size = New System.Drawing.Size(71, 14)
        Me._saldesc_6.TabIndex = 42
        Me._saldesc_6.Text = ": عائله مندي"
        Me._saldesc_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_4
        '
        Me._saldesc_4.AutoSize = True
        Me._saldesc_4.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_4.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_4, CType(4, Short))
        Me._saldesc_4.Location = New System.Drawing.Point(248, 88)
        Me._saldesc_4.Name = "_saldesc_4"
        Me._saldesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_4.Size = New System.Drawing.Size(72, 14)
        Me._saldesc_4.TabIndex = 41
        Me._saldesc_4.Text = ": حق مسكن"
        Me._saldesc_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_5
        '
        Me._saldesc_5.AutoSize = True
        Me._saldesc_5.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_5.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_5, CType(5, Short))
        Me._saldesc_5.Location = New System.Drawing.Point(256, 112)
        Me._saldesc_5.Name = "_saldesc_5"
        Me._saldesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_5.Size = New System.Drawing.Size(65, 14)
        Me._saldesc_5.TabIndex = 40
        Me._saldesc_5.Text = ":حق خواربار"
        Me._saldesc_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_8
        '
        Me._saldesc_8.AutoSize = True
        Me._saldesc_8.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_8.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_8, CType(8, Short))
        Me._saldesc_8.Location = New System.Drawing.Point(24, 16)
        Me._saldesc_8.Name = "_saldesc_8"
        Me._saldesc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_8.Size = New System.Drawing.Size(64, 14)
        Me._saldesc_8.TabIndex = 39
        Me._saldesc_8.Text = ": ساير مزايا"
        '
        '_saldesc_7
        '
        Me._saldesc_7.AutoSize = True
        Me._saldesc_7.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_7.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_7, CType(7, Short))
        Me._saldesc_7.Location = New System.Drawing.Point(240, 160)
        Me._saldesc_7.Name = "_saldesc_7"
        Me._saldesc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_7.Size = New System.Drawing.Size(84, 14)
        Me._saldesc_7.TabIndex = 38
        Me._saldesc_7.Text = ": حق مسئوليت"
        Me._saldesc_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_9
        '
        Me._saldesc_9.AutoSize = True
        Me._saldesc_9.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_9.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_9, CType(9, Short))
        Me._saldesc_9.Location = New System.Drawing.Point(24, 40)
        Me._saldesc_9.Name = "_saldesc_9"
        Me._saldesc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_9.Size = New System.Drawing.Size(66, 14)
        Me._saldesc_9.TabIndex = 37
        Me._saldesc_9.Text = ": مزدسنوات"
        '
        '_saldesc_11
        '
        Me._saldesc_11.AutoSize = True
        Me._saldesc_11.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_11.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_11, CType(11, Short))
        Me._saldesc_11.Location = New System.Drawing.Point(24, 88)
        Me._saldesc_11.Name = "_saldesc_11"
        Me._saldesc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_11.Size = New System.Drawing.Size(69, 14)
        Me._saldesc_11.TabIndex = 36
        Me._saldesc_11.Text = ": پايه سالانه"
        '
        '_saldesc_10
        '
        Me._saldesc_10.AutoSize = True
        Me._saldesc_10.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_10.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_10, CType(10, Short))
        Me._saldesc_10.Location = New System.Drawing.Point(24, 64)
        Me._saldesc_10.Name = "_saldesc_10"
        Me._saldesc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_10.Size = New System.Drawing.Size(72, 14)
        Me._saldesc_10.TabIndex = 35
        Me._saldesc_10.Text = ": پايه تجمعي"
        '
        '_saldesc_2
        '
        Me._saldesc_2.AutoSize = True
        Me._saldesc_2.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_2.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_2, CType(2, Short))
        Me._saldesc_2.Location = New System.Drawing.Point(224, 40)
        Me._saldesc_2.Name = "_saldesc_2"
        Me._saldesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_2.Size = New System.Drawing.Size(98, 14)
        Me._saldesc_2.TabIndex = 34
        Me._saldesc_2.Text = ": فوق العاده شغل"
        Me._saldesc_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_3
        '
        Me._saldesc_3.AutoSize = True
        Me._saldesc_3.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_3.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_3, CType(3, Short))
        Me._saldesc_3.Location = New System.Drawing.Point(264, 64)
        Me._saldesc_3.Name = "_saldesc_3"
        Me._saldesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_3.Size = New System.Drawing.Size(63, 14)
        Me._saldesc_3.TabIndex = 33
        Me._saldesc_3.Text = ": حق جذب"
        Me._saldesc_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_saldesc_12
        '
        Me._saldesc_12.AutoSize = True
        Me._saldesc_12.BackColor = System.Drawing.Color.Transparent
        Me._saldesc_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_12.ForeColor = System.Drawing.Color.Black
        Me.saldesc.SetIndex(Me._saldesc_12, CType(12, Short))
        Me._saldesc_12.Location = New System.Drawing.Point(16, 112)
        Me._saldesc_12.Name = "_saldesc_12"
        Me._saldesc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_12.Size = New System.Drawing.Size(77, 14)
        Me._saldesc_12.TabIndex = 32
        Me._saldesc_12.Text = ": تفاوت تطبيق"
        '
        'l3
        '
        Me.l3.BackColor = System.Drawing.SystemColors.Control
        Me.l3.Controls.Add(Me.exit_Renamed)
        Me.l3.Controls.Add(Me.save)
        Me.l3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l3.Location = New System.Drawing.Point(8, 288)
        Me.l3.Name = "l3"
        Me.l3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l3.Size = New System.Drawing.Size(185, 144)
        Me.l3.TabIndex = 26
        Me.l3.TabStop = False
        '
        'salExp
        '
        '
        'frmAutoSalaryOrder
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.exit_Renamed
        Me.ClientSize = New System.Drawing.Size(648, 440)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.l1)
        Me.Controls.Add(Me.l2)
        Me.Controls.Add(Me.l3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(103, 82)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutoSalaryOrder"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "توليد خودكار احكام"
        Me.Frame1.ResumeLayout(False)
        Me.l1.ResumeLayout(False)
        Me.l1.PerformLayout()
        Me.l2.ResumeLayout(False)
        Me.l2.PerformLayout()
        Me.l3.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.salExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.saldesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtcOrderTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents OrderType As System.Windows.Forms.ComboBox
    Friend WithEvents dtcOrderTypeSource As System.Windows.Forms.BindingSource
    Public WithEvents Label4 As System.Windows.Forms.Label
End Class
