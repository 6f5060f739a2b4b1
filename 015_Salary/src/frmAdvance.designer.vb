<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAdvance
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
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents m_save As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents AstAccDebt As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents AstAccCred As System.Windows.Forms.TextBox
    Public WithEvents DetailAccCred As System.Windows.Forms.TextBox
    Public WithEvents _Label1_9 As System.Windows.Forms.Label
    Public WithEvents _Label1_8 As System.Windows.Forms.Label
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents IsAfterLoan As System.Windows.Forms.CheckBox
    Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents yeeaar As System.Windows.Forms.TextBox
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvance))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.m_exit = New System.Windows.Forms.Button
		Me.m_save = New System.Windows.Forms.Button
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.AstAccDebt = New System.Windows.Forms.TextBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.AstAccCred = New System.Windows.Forms.TextBox
		Me.DetailAccCred = New System.Windows.Forms.TextBox
		Me._Label1_9 = New System.Windows.Forms.Label
		Me._Label1_8 = New System.Windows.Forms.Label
		Me._Label1_7 = New System.Windows.Forms.Label
		Me._Label1_3 = New System.Windows.Forms.Label
		Me._Label1_4 = New System.Windows.Forms.Label
		Me._Label1_5 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.IsAfterLoan = New System.Windows.Forms.CheckBox
		Me.Moonth = New System.Windows.Forms.ComboBox
		Me.yeeaar = New System.Windows.Forms.TextBox
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_2 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me._Label1_6 = New System.Windows.Forms.Label
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'm_exit
		'
		Me.m_exit.BackColor = System.Drawing.SystemColors.Control
		Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
		Me.m_exit.Location = New System.Drawing.Point(44, 12)
		Me.m_exit.Name = "m_exit"
		Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_exit.Size = New System.Drawing.Size(81, 33)
		Me.m_exit.TabIndex = 8
		Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
		Me.m_exit.UseVisualStyleBackColor = False
		'
		'm_save
		'
		Me.m_save.BackColor = System.Drawing.SystemColors.Control
		Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
		Me.m_save.Location = New System.Drawing.Point(242, 12)
		Me.m_save.Name = "m_save"
		Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_save.Size = New System.Drawing.Size(81, 33)
		Me.m_save.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.m_save, "محاسبه")
		Me.m_save.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.m_exit)
		Me.Frame3.Controls.Add(Me.m_save)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(0, 184)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame3.Size = New System.Drawing.Size(369, 53)
		Me.Frame3.TabIndex = 22
		Me.Frame3.TabStop = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.AstAccDebt)
		Me.Frame2.Controls.Add(Me.Text2)
		Me.Frame2.Controls.Add(Me.AstAccCred)
		Me.Frame2.Controls.Add(Me.DetailAccCred)
		Me.Frame2.Controls.Add(Me._Label1_9)
		Me.Frame2.Controls.Add(Me._Label1_8)
		Me.Frame2.Controls.Add(Me._Label1_7)
		Me.Frame2.Controls.Add(Me._Label1_3)
		Me.Frame2.Controls.Add(Me._Label1_4)
		Me.Frame2.Controls.Add(Me._Label1_5)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 76)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(369, 109)
		Me.Frame2.TabIndex = 12
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "سند حسابداري"
		'
		'AstAccDebt
		'
		Me.AstAccDebt.AcceptsReturn = True
		Me.AstAccDebt.BackColor = System.Drawing.SystemColors.Window
		Me.AstAccDebt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AstAccDebt.Enabled = False
		Me.AstAccDebt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AstAccDebt.ForeColor = System.Drawing.Color.Blue
		Me.AstAccDebt.Location = New System.Drawing.Point(200, 36)
		Me.AstAccDebt.MaxLength = 0
		Me.AstAccDebt.Name = "AstAccDebt"
		Me.AstAccDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AstAccDebt.Size = New System.Drawing.Size(57, 23)
		Me.AstAccDebt.TabIndex = 19
		Me.AstAccDebt.TabStop = False
		Me.AstAccDebt.Text = "122902"
		Me.AstAccDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Enabled = False
		Me.Text2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Text2.ForeColor = System.Drawing.Color.Blue
		Me.Text2.Location = New System.Drawing.Point(44, 36)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(61, 23)
		Me.Text2.TabIndex = 18
		Me.Text2.TabStop = False
		Me.Text2.Text = "كاركنان"
		Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AstAccCred
		'
		Me.AstAccCred.AcceptsReturn = True
		Me.AstAccCred.BackColor = System.Drawing.Color.White
		Me.AstAccCred.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AstAccCred.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AstAccCred.ForeColor = System.Drawing.Color.Blue
		Me.AstAccCred.Location = New System.Drawing.Point(200, 80)
		Me.AstAccCred.MaxLength = 0
		Me.AstAccCred.Name = "AstAccCred"
		Me.AstAccCred.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AstAccCred.Size = New System.Drawing.Size(57, 23)
		Me.AstAccCred.TabIndex = 5
		Me.AstAccCred.Text = "122902"
		Me.AstAccCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DetailAccCred
		'
		Me.DetailAccCred.AcceptsReturn = True
		Me.DetailAccCred.BackColor = System.Drawing.Color.White
		Me.DetailAccCred.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailAccCred.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailAccCred.ForeColor = System.Drawing.Color.Blue
		Me.DetailAccCred.Location = New System.Drawing.Point(48, 80)
		Me.DetailAccCred.MaxLength = 0
		Me.DetailAccCred.Name = "DetailAccCred"
		Me.DetailAccCred.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailAccCred.Size = New System.Drawing.Size(57, 23)
		Me.DetailAccCred.TabIndex = 6
		Me.DetailAccCred.Text = "401226"
		Me.DetailAccCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_Label1_9
		'
		Me._Label1_9.AutoSize = True
		Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
		Me._Label1_9.Location = New System.Drawing.Point(300, 20)
		Me._Label1_9.Name = "_Label1_9"
		Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_9.Size = New System.Drawing.Size(37, 13)
		Me._Label1_9.TabIndex = 23
		Me._Label1_9.Text = "بدهكار"
		'
		'_Label1_8
		'
		Me._Label1_8.AutoSize = True
		Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
		Me._Label1_8.Location = New System.Drawing.Point(259, 37)
		Me._Label1_8.Name = "_Label1_8"
		Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_8.Size = New System.Drawing.Size(53, 16)
		Me._Label1_8.TabIndex = 21
		Me._Label1_8.Text = " : معين "
		'
		'_Label1_7
		'
		Me._Label1_7.AutoSize = True
		Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
		Me._Label1_7.Location = New System.Drawing.Point(107, 37)
		Me._Label1_7.Name = "_Label1_7"
		Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_7.Size = New System.Drawing.Size(56, 16)
		Me._Label1_7.TabIndex = 20
		Me._Label1_7.Text = ": تفصيل "
		'
		'_Label1_3
		'
		Me._Label1_3.AutoSize = True
		Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
		Me._Label1_3.Location = New System.Drawing.Point(259, 81)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(53, 16)
		Me._Label1_3.TabIndex = 17
		Me._Label1_3.Text = " : معين "
		'
		'_Label1_4
		'
		Me._Label1_4.AutoSize = True
		Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
		Me._Label1_4.Location = New System.Drawing.Point(107, 81)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.Size = New System.Drawing.Size(56, 16)
		Me._Label1_4.TabIndex = 16
		Me._Label1_4.Text = ": تفصيل "
		'
		'_Label1_5
		'
		Me._Label1_5.AutoSize = True
		Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
		Me._Label1_5.Location = New System.Drawing.Point(296, 64)
		Me._Label1_5.Name = "_Label1_5"
		Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_5.Size = New System.Drawing.Size(45, 13)
		Me._Label1_5.TabIndex = 15
		Me._Label1_5.Text = "بستانكار"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Text1)
		Me.Frame1.Controls.Add(Me.IsAfterLoan)
		Me.Frame1.Controls.Add(Me.Moonth)
		Me.Frame1.Controls.Add(Me.yeeaar)
		Me.Frame1.Controls.Add(Me._Label1_1)
		Me.Frame1.Controls.Add(Me._Label1_2)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me._Label1_0)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(369, 73)
		Me.Frame1.TabIndex = 9
		Me.Frame1.TabStop = False
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.White
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Text1.ForeColor = System.Drawing.Color.Blue
		Me.Text1.Location = New System.Drawing.Point(280, 47)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(27, 22)
		Me.Text1.TabIndex = 3
		Me.Text1.Text = "40"
		Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'IsAfterLoan
		'
		Me.IsAfterLoan.BackColor = System.Drawing.SystemColors.Control
		Me.IsAfterLoan.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.IsAfterLoan.Cursor = System.Windows.Forms.Cursors.Default
		Me.IsAfterLoan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.IsAfterLoan.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IsAfterLoan.Location = New System.Drawing.Point(28, 44)
		Me.IsAfterLoan.Name = "IsAfterLoan"
		Me.IsAfterLoan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.IsAfterLoan.Size = New System.Drawing.Size(107, 25)
		Me.IsAfterLoan.TabIndex = 4
		Me.IsAfterLoan.Text = "بعد از كسر وام"
		Me.IsAfterLoan.UseVisualStyleBackColor = False
		'
		'Moonth
		'
		Me.Moonth.BackColor = System.Drawing.SystemColors.Window
		Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Moonth.Location = New System.Drawing.Point(28, 14)
		Me.Moonth.Name = "Moonth"
		Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Moonth.Size = New System.Drawing.Size(97, 21)
		Me.Moonth.TabIndex = 2
		'
		'yeeaar
		'
		Me.yeeaar.AcceptsReturn = True
		Me.yeeaar.BackColor = System.Drawing.Color.White
		Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.yeeaar.ForeColor = System.Drawing.Color.Blue
		Me.yeeaar.Location = New System.Drawing.Point(268, 12)
		Me.yeeaar.MaxLength = 0
		Me.yeeaar.Name = "yeeaar"
		Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.yeeaar.Size = New System.Drawing.Size(41, 23)
		Me.yeeaar.TabIndex = 1
		Me.yeeaar.Text = "1378"
		Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_Label1_1
		'
		Me._Label1_1.AutoSize = True
		Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(311, 47)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(38, 16)
		Me._Label1_1.TabIndex = 14
		Me._Label1_1.Text = ": مبنا"
		'
		'_Label1_2
		'
		Me._Label1_2.AutoSize = True
		Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(208, 48)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(77, 16)
		Me._Label1_2.TabIndex = 13
		Me._Label1_2.Text = " درصد حقوق"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(132, 15)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(34, 16)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = ": ماه"
		'
		'_Label1_0
		'
		Me._Label1_0.AutoSize = True
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(313, 13)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(42, 16)
		Me._Label1_0.TabIndex = 10
		Me._Label1_0.Text = ": سال"
		'
		'_Label1_6
		'
		Me._Label1_6.AutoSize = True
		Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
		Me._Label1_6.Location = New System.Drawing.Point(288, 48)
		Me._Label1_6.Name = "_Label1_6"
		Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_6.Size = New System.Drawing.Size(62, 13)
		Me._Label1_6.TabIndex = 0
		Me._Label1_6.Text = "طرف بدهكار"
		'
		'frmAdvance
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(372, 238)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me._Label1_6)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(122, 140)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAdvance"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "محاسبه مساعده كاركنان"
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
