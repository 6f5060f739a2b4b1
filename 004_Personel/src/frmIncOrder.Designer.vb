<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncOrder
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
	Public WithEvents m_Save As System.Windows.Forms.Button
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents OrderNo As System.Windows.Forms.TextBox
    Public WithEvents AutoDelay As System.Windows.Forms.CheckBox
	Public WithEvents txtOrderDesc As System.Windows.Forms.TextBox
	Public WithEvents IncAmount As System.Windows.Forms.TextBox
	Public WithEvents MinDaySalary As System.Windows.Forms.TextBox
	Public WithEvents IncRate As System.Windows.Forms.TextBox
	Public WithEvents Yeeaar As System.Windows.Forms.TextBox
	Public WithEvents ActDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents OrderDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents CalcDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents ExpireDateStr As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label5_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents _Label5_8 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents l1 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label5 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIncOrder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_Save = New System.Windows.Forms.Button()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.l1 = New System.Windows.Forms.GroupBox()
        Me.OrderType = New System.Windows.Forms.ComboBox()
        Me.OrderNo = New System.Windows.Forms.TextBox()
        Me.AutoDelay = New System.Windows.Forms.CheckBox()
        Me.txtOrderDesc = New System.Windows.Forms.TextBox()
        Me.IncAmount = New System.Windows.Forms.TextBox()
        Me.MinDaySalary = New System.Windows.Forms.TextBox()
        Me.IncRate = New System.Windows.Forms.TextBox()
        Me.Yeeaar = New System.Windows.Forms.TextBox()
        Me.ActDate = New System.Windows.Forms.MaskedTextBox()
        Me.OrderDate = New System.Windows.Forms.MaskedTextBox()
        Me.CalcDate = New System.Windows.Forms.MaskedTextBox()
        Me.ExpireDateStr = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me._Label1_8 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label5_7 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._Label5_8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label5 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.l1.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_Save
        '
        Me.m_Save.BackColor = System.Drawing.SystemColors.Control
        Me.m_Save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Save.Image = CType(resources.GetObject("m_Save.Image"), System.Drawing.Image)
        Me.m_Save.Location = New System.Drawing.Point(72, 368)
        Me.m_Save.Name = "m_Save"
        Me.m_Save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Save.Size = New System.Drawing.Size(54, 39)
        Me.m_Save.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.m_Save, "ثبت")
        Me.m_Save.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(12, 368)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(54, 39)
        Me.m_exit.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'l1
        '
        Me.l1.BackColor = System.Drawing.SystemColors.Control
        Me.l1.Controls.Add(Me.OrderType)
        Me.l1.Controls.Add(Me.OrderNo)
        Me.l1.Controls.Add(Me.AutoDelay)
        Me.l1.Controls.Add(Me.txtOrderDesc)
        Me.l1.Controls.Add(Me.IncAmount)
        Me.l1.Controls.Add(Me.MinDaySalary)
        Me.l1.Controls.Add(Me.IncRate)
        Me.l1.Controls.Add(Me.Yeeaar)
        Me.l1.Controls.Add(Me.ActDate)
        Me.l1.Controls.Add(Me.OrderDate)
        Me.l1.Controls.Add(Me.CalcDate)
        Me.l1.Controls.Add(Me.ExpireDateStr)
        Me.l1.Controls.Add(Me.Label14)
        Me.l1.Controls.Add(Me._Label1_1)
        Me.l1.Controls.Add(Me._Label1_2)
        Me.l1.Controls.Add(Me._Label1_9)
        Me.l1.Controls.Add(Me._Label1_8)
        Me.l1.Controls.Add(Me._Label1_6)
        Me.l1.Controls.Add(Me._Label5_7)
        Me.l1.Controls.Add(Me._Label1_0)
        Me.l1.Controls.Add(Me.Label3)
        Me.l1.Controls.Add(Me.Label7)
        Me.l1.Controls.Add(Me.Label8)
        Me.l1.Controls.Add(Me.Label11)
        Me.l1.Controls.Add(Me.Label10)
        Me.l1.Controls.Add(Me.Label9)
        Me.l1.Controls.Add(Me.Label2)
        Me.l1.Controls.Add(Me.Label6)
        Me.l1.Controls.Add(Me._Label5_8)
        Me.l1.Controls.Add(Me.Label4)
        Me.l1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l1.Location = New System.Drawing.Point(0, 8)
        Me.l1.Name = "l1"
        Me.l1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l1.Size = New System.Drawing.Size(457, 356)
        Me.l1.TabIndex = 8
        Me.l1.TabStop = False
        '
        'OrderType
        '
        Me.OrderType.DisplayMember = "BaseDesc"
        Me.OrderType.FormattingEnabled = True
        Me.OrderType.Location = New System.Drawing.Point(185, 110)
        Me.OrderType.Name = "OrderType"
        Me.OrderType.Size = New System.Drawing.Size(168, 21)
        Me.OrderType.TabIndex = 62
        Me.OrderType.ValueMember = "BaseCode"
        '
        'OrderNo
        '
        Me.OrderNo.AcceptsReturn = True
        Me.OrderNo.BackColor = System.Drawing.SystemColors.Window
        Me.OrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderNo.ForeColor = System.Drawing.Color.Black
        Me.OrderNo.Location = New System.Drawing.Point(232, 32)
        Me.OrderNo.MaxLength = 10
        Me.OrderNo.Name = "OrderNo"
        Me.OrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderNo.Size = New System.Drawing.Size(121, 21)
        Me.OrderNo.TabIndex = 1
        Me.OrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AutoDelay
        '
        Me.AutoDelay.BackColor = System.Drawing.SystemColors.Control
        Me.AutoDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoDelay.Location = New System.Drawing.Point(120, 88)
        Me.AutoDelay.Name = "AutoDelay"
        Me.AutoDelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AutoDelay.Size = New System.Drawing.Size(19, 19)
        Me.AutoDelay.TabIndex = 22
        Me.AutoDelay.Text = " محاسبه معوقه :"
        Me.AutoDelay.UseVisualStyleBackColor = False
        '
        'txtOrderDesc
        '
        Me.txtOrderDesc.AcceptsReturn = True
        Me.txtOrderDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrderDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrderDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtOrderDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrderDesc.Location = New System.Drawing.Point(42, 273)
        Me.txtOrderDesc.MaxLength = 0
        Me.txtOrderDesc.Multiline = True
        Me.txtOrderDesc.Name = "txtOrderDesc"
        Me.txtOrderDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtOrderDesc.Size = New System.Drawing.Size(390, 69)
        Me.txtOrderDesc.TabIndex = 5
        Me.txtOrderDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IncAmount
        '
        Me.IncAmount.AcceptsReturn = True
        Me.IncAmount.BackColor = System.Drawing.SystemColors.Window
        Me.IncAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IncAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IncAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IncAmount.ForeColor = System.Drawing.Color.Black
        Me.IncAmount.Location = New System.Drawing.Point(56, 144)
        Me.IncAmount.MaxLength = 7
        Me.IncAmount.Name = "IncAmount"
        Me.IncAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IncAmount.Size = New System.Drawing.Size(47, 22)
        Me.IncAmount.TabIndex = 2
        '
        'MinDaySalary
        '
        Me.MinDaySalary.AcceptsReturn = True
        Me.MinDaySalary.BackColor = System.Drawing.SystemColors.Window
        Me.MinDaySalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MinDaySalary.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinDaySalary.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MinDaySalary.ForeColor = System.Drawing.Color.Black
        Me.MinDaySalary.Location = New System.Drawing.Point(258, 224)
        Me.MinDaySalary.MaxLength = 7
        Me.MinDaySalary.Name = "MinDaySalary"
        Me.MinDaySalary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinDaySalary.Size = New System.Drawing.Size(63, 22)
        Me.MinDaySalary.TabIndex = 3
        '
        'IncRate
        '
        Me.IncRate.AcceptsReturn = True
        Me.IncRate.BackColor = System.Drawing.SystemColors.Window
        Me.IncRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IncRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IncRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IncRate.ForeColor = System.Drawing.Color.Black
        Me.IncRate.Location = New System.Drawing.Point(232, 144)
        Me.IncRate.MaxLength = 4
        Me.IncRate.Name = "IncRate"
        Me.IncRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IncRate.Size = New System.Drawing.Size(49, 22)
        Me.IncRate.TabIndex = 0
        '
        'Yeeaar
        '
        Me.Yeeaar.AcceptsReturn = True
        Me.Yeeaar.BackColor = System.Drawing.SystemColors.Control
        Me.Yeeaar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yeeaar.Enabled = False
        Me.Yeeaar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.Yeeaar.Location = New System.Drawing.Point(328, 8)
        Me.Yeeaar.MaxLength = 0
        Me.Yeeaar.Name = "Yeeaar"
        Me.Yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yeeaar.Size = New System.Drawing.Size(33, 15)
        Me.Yeeaar.TabIndex = 9
        Me.Yeeaar.Text = "1377"
        Me.Yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ActDate
        '
        Me.ActDate.AllowPromptAsInput = False
        Me.ActDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ActDate.Location = New System.Drawing.Point(232, 56)
        Me.ActDate.Mask = "####/##/##"
        Me.ActDate.Name = "ActDate"
        Me.ActDate.Size = New System.Drawing.Size(81, 21)
        Me.ActDate.TabIndex = 23
        Me.ActDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'OrderDate
        '
        Me.OrderDate.AllowPromptAsInput = False
        Me.OrderDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderDate.Location = New System.Drawing.Point(232, 80)
        Me.OrderDate.Mask = "####/##/##"
        Me.OrderDate.Name = "OrderDate"
        Me.OrderDate.Size = New System.Drawing.Size(81, 21)
        Me.OrderDate.TabIndex = 24
        Me.OrderDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'CalcDate
        '
        Me.CalcDate.AllowPromptAsInput = False
        Me.CalcDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CalcDate.Location = New System.Drawing.Point(56, 32)
        Me.CalcDate.Mask = "####/##"
        Me.CalcDate.Name = "CalcDate"
        Me.CalcDate.Size = New System.Drawing.Size(82, 21)
        Me.CalcDate.TabIndex = 25
        Me.CalcDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'ExpireDateStr
        '
        Me.ExpireDateStr.AllowPromptAsInput = False
        Me.ExpireDateStr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpireDateStr.Location = New System.Drawing.Point(56, 58)
        Me.ExpireDateStr.Mask = "####/##/##"
        Me.ExpireDateStr.Name = "ExpireDateStr"
        Me.ExpireDateStr.Size = New System.Drawing.Size(82, 21)
        Me.ExpireDateStr.TabIndex = 26
        Me.ExpireDateStr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(376, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(78, 14)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = ": شماره حكم "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(376, 80)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(63, 14)
        Me._Label1_1.TabIndex = 31
        Me._Label1_1.Text = ": تاريخ حكم"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(376, 56)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(60, 14)
        Me._Label1_2.TabIndex = 30
        Me._Label1_2.Text = ": تاريخ اجرا"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_9
        '
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.Color.Transparent
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(144, 88)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(89, 14)
        Me._Label1_9.TabIndex = 29
        Me._Label1_9.Text = ": محاسبه معوقه"
        '
        '_Label1_8
        '
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.Color.Transparent
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(144, 58)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(71, 14)
        Me._Label1_8.TabIndex = 28
        Me._Label1_8.Text = ": تاريخ انقضاء"
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.Transparent
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(144, 32)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(76, 14)
        Me._Label1_6.TabIndex = 27
        Me._Label1_6.Text = ": ماه محاسبه"
        '
        '_Label5_7
        '
        Me._Label5_7.AutoSize = True
        Me._Label5_7.BackColor = System.Drawing.Color.Transparent
        Me._Label5_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label5_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.SetIndex(Me._Label5_7, CType(7, Short))
        Me._Label5_7.Location = New System.Drawing.Point(104, 144)
        Me._Label5_7.Name = "_Label5_7"
        Me._Label5_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_7.Size = New System.Drawing.Size(123, 14)
        Me._Label5_7.TabIndex = 21
        Me._Label5_7.Text = ": مبلغ افزايش - ماهيانه"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_0.ForeColor = System.Drawing.Color.Blue
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(112, 184)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(57, 14)
        Me._Label1_0.TabIndex = 20
        Me._Label1_0.Text = "تعداد اولاد"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(168, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(18, 19)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "×"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(200, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(18, 19)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "×"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(184, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(14, 14)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "3"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(376, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(56, 14)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = ": نوع حكم"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(305, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(128, 14)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "شــــرح حــــــــــكـــــــم :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(328, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(114, 14)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = ": حداقل حقوق روزانه "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(218, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(110, 14)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "حد اقل حقوق روزانه "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(376, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(71, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = ": عائله مندي"
        '
        '_Label5_8
        '
        Me._Label5_8.AutoSize = True
        Me._Label5_8.BackColor = System.Drawing.Color.Transparent
        Me._Label5_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label5_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.SetIndex(Me._Label5_8, CType(8, Short))
        Me._Label5_8.Location = New System.Drawing.Point(376, 144)
        Me._Label5_8.Name = "_Label5_8"
        Me._Label5_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_8.Size = New System.Drawing.Size(80, 14)
        Me._Label5_8.TabIndex = 11
        Me._Label5_8.Text = ": درصد افزايش"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(376, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(39, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = ": سال"
        '
        'frmIncOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(459, 410)
        Me.Controls.Add(Me.m_Save)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.l1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(103, 82)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIncOrder"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "افزايش سنواتي حقوق"
        Me.l1.ResumeLayout(False)
        Me.l1.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents OrderType As System.Windows.Forms.ComboBox
#End Region 
End Class
