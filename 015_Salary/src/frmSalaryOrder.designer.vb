Partial Class frmSalaryOrder
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalaryOrder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.l2 = New System.Windows.Forms.GroupBox
        Me.Sal12 = New System.Windows.Forms.TextBox
        Me.Sal2 = New System.Windows.Forms.TextBox
        Me.Sal3 = New System.Windows.Forms.TextBox
        Me.Sal10 = New System.Windows.Forms.TextBox
        Me.Sal11 = New System.Windows.Forms.TextBox
        Me.Sal7 = New System.Windows.Forms.TextBox
        Me.Sal8 = New System.Windows.Forms.TextBox
        Me.Sal9 = New System.Windows.Forms.TextBox
        Me.Tot = New System.Windows.Forms.TextBox
        Me.Sal5 = New System.Windows.Forms.TextBox
        Me.Sal4 = New System.Windows.Forms.TextBox
        Me.Sal6 = New System.Windows.Forms.TextBox
        Me.Sal1 = New System.Windows.Forms.TextBox
        Me._saldesc_1 = New System.Windows.Forms.Label
        Me._saldesc_6 = New System.Windows.Forms.Label
        Me._saldesc_4 = New System.Windows.Forms.Label
        Me._saldesc_5 = New System.Windows.Forms.Label
        Me._saldesc_8 = New System.Windows.Forms.Label
        Me._saldesc_7 = New System.Windows.Forms.Label
        Me._saldesc_9 = New System.Windows.Forms.Label
        Me._saldesc_11 = New System.Windows.Forms.Label
        Me._saldesc_10 = New System.Windows.Forms.Label
        Me._saldesc_2 = New System.Windows.Forms.Label
        Me._saldesc_3 = New System.Windows.Forms.Label
        Me._saldesc_12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.l3 = New System.Windows.Forms.GroupBox
        Me.Report1 = New AxCrystal.AxCrystalReport
        Me.m_exit = New System.Windows.Forms.Button
        Me.m_new = New System.Windows.Forms.Button
        Me.m_Save = New System.Windows.Forms.Button
        Me.M_isu = New System.Windows.Forms.Button
        Me.l1 = New System.Windows.Forms.GroupBox
        Me.AstGroupCode = New System.Windows.Forms.ComboBox
        Me.idOrderType = New System.Windows.Forms.ComboBox
        Me.JobDesc = New System.Windows.Forms.TextBox
        Me.txtPoststr = New System.Windows.Forms.TextBox
        Me.txtPost = New System.Windows.Forms.TextBox
        Me.JobCode = New System.Windows.Forms.TextBox
        Me.Pcode = New System.Windows.Forms.TextBox
        Me.CostCode = New System.Windows.Forms.TextBox
        Me.OrderNo = New System.Windows.Forms.TextBox
        Me.Depcode = New System.Windows.Forms.TextBox
        Me.txtEmpLevel = New System.Windows.Forms.TextBox
        Me.DepDesc = New System.Windows.Forms.TextBox
        Me.Group = New System.Windows.Forms.TextBox
        Me.Base = New System.Windows.Forms.TextBox
        Me.salaryType = New System.Windows.Forms.ComboBox
        Me.OrderDesc = New System.Windows.Forms.TextBox
        Me.CostDesc = New System.Windows.Forms.TextBox
        Me.Family = New System.Windows.Forms.TextBox
        Me.ActDate = New System.Windows.Forms.MaskedTextBox
        Me.OrderDate = New System.Windows.Forms.MaskedTextBox
        Me.CalcDate = New System.Windows.Forms.MaskedTextBox
        Me.ExpireDateStr = New System.Windows.Forms.MaskedTextBox
        Me.AutoDelay = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.saldesc = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.l2.SuspendLayout()
        Me.l3.SuspendLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.l1.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.saldesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'l2
        '
        Me.l2.BackColor = System.Drawing.SystemColors.Control
        Me.l2.Controls.Add(Me.Sal12)
        Me.l2.Controls.Add(Me.Sal2)
        Me.l2.Controls.Add(Me.Sal3)
        Me.l2.Controls.Add(Me.Sal10)
        Me.l2.Controls.Add(Me.Sal11)
        Me.l2.Controls.Add(Me.Sal7)
        Me.l2.Controls.Add(Me.Sal8)
        Me.l2.Controls.Add(Me.Sal9)
        Me.l2.Controls.Add(Me.Tot)
        Me.l2.Controls.Add(Me.Sal5)
        Me.l2.Controls.Add(Me.Sal4)
        Me.l2.Controls.Add(Me.Sal6)
        Me.l2.Controls.Add(Me.Sal1)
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
        Me.l2.Controls.Add(Me.Label10)
        Me.l2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.l2.Location = New System.Drawing.Point(106, 244)
        Me.l2.Name = "l2"
        Me.l2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l2.Size = New System.Drawing.Size(400, 186)
        Me.l2.TabIndex = 41
        Me.l2.TabStop = False
        '
        'Sal12
        '
        Me.Sal12.AcceptsReturn = True
        Me.Sal12.BackColor = System.Drawing.SystemColors.Window
        Me.Sal12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal12.ForeColor = System.Drawing.Color.Black
        Me.Sal12.Location = New System.Drawing.Point(8, 136)
        Me.Sal12.MaxLength = 9
        Me.Sal12.Name = "Sal12"
        Me.Sal12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal12.Size = New System.Drawing.Size(73, 21)
        Me.Sal12.TabIndex = 29
        '
        'Sal2
        '
        Me.Sal2.AcceptsReturn = True
        Me.Sal2.BackColor = System.Drawing.SystemColors.Window
        Me.Sal2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal2.ForeColor = System.Drawing.Color.Black
        Me.Sal2.Location = New System.Drawing.Point(224, 40)
        Me.Sal2.MaxLength = 9
        Me.Sal2.Name = "Sal2"
        Me.Sal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal2.Size = New System.Drawing.Size(73, 21)
        Me.Sal2.TabIndex = 19
        '
        'Sal3
        '
        Me.Sal3.AcceptsReturn = True
        Me.Sal3.BackColor = System.Drawing.SystemColors.Window
        Me.Sal3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal3.ForeColor = System.Drawing.Color.Black
        Me.Sal3.Location = New System.Drawing.Point(224, 64)
        Me.Sal3.MaxLength = 9
        Me.Sal3.Name = "Sal3"
        Me.Sal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal3.Size = New System.Drawing.Size(73, 21)
        Me.Sal3.TabIndex = 20
        '
        'Sal10
        '
        Me.Sal10.AcceptsReturn = True
        Me.Sal10.BackColor = System.Drawing.SystemColors.Window
        Me.Sal10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal10.ForeColor = System.Drawing.Color.Black
        Me.Sal10.Location = New System.Drawing.Point(8, 88)
        Me.Sal10.MaxLength = 9
        Me.Sal10.Name = "Sal10"
        Me.Sal10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal10.Size = New System.Drawing.Size(73, 21)
        Me.Sal10.TabIndex = 27
        '
        'Sal11
        '
        Me.Sal11.AcceptsReturn = True
        Me.Sal11.BackColor = System.Drawing.SystemColors.Window
        Me.Sal11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal11.ForeColor = System.Drawing.Color.Black
        Me.Sal11.Location = New System.Drawing.Point(8, 112)
        Me.Sal11.MaxLength = 9
        Me.Sal11.Name = "Sal11"
        Me.Sal11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal11.Size = New System.Drawing.Size(73, 21)
        Me.Sal11.TabIndex = 28
        '
        'Sal7
        '
        Me.Sal7.AcceptsReturn = True
        Me.Sal7.BackColor = System.Drawing.SystemColors.Window
        Me.Sal7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal7.ForeColor = System.Drawing.Color.Black
        Me.Sal7.Location = New System.Drawing.Point(8, 16)
        Me.Sal7.MaxLength = 9
        Me.Sal7.Name = "Sal7"
        Me.Sal7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal7.Size = New System.Drawing.Size(73, 21)
        Me.Sal7.TabIndex = 24
        '
        'Sal8
        '
        Me.Sal8.AcceptsReturn = True
        Me.Sal8.BackColor = System.Drawing.SystemColors.Window
        Me.Sal8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal8.ForeColor = System.Drawing.Color.Black
        Me.Sal8.Location = New System.Drawing.Point(8, 40)
        Me.Sal8.MaxLength = 9
        Me.Sal8.Name = "Sal8"
        Me.Sal8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal8.Size = New System.Drawing.Size(73, 21)
        Me.Sal8.TabIndex = 25
        '
        'Sal9
        '
        Me.Sal9.AcceptsReturn = True
        Me.Sal9.BackColor = System.Drawing.SystemColors.Window
        Me.Sal9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal9.ForeColor = System.Drawing.Color.Black
        Me.Sal9.Location = New System.Drawing.Point(8, 64)
        Me.Sal9.MaxLength = 9
        Me.Sal9.Name = "Sal9"
        Me.Sal9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal9.Size = New System.Drawing.Size(73, 21)
        Me.Sal9.TabIndex = 26
        '
        'Tot
        '
        Me.Tot.AcceptsReturn = True
        Me.Tot.BackColor = System.Drawing.SystemColors.Control
        Me.Tot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tot.Enabled = False
        Me.Tot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Tot.ForeColor = System.Drawing.Color.Blue
        Me.Tot.Location = New System.Drawing.Point(8, 160)
        Me.Tot.MaxLength = 10
        Me.Tot.Name = "Tot"
        Me.Tot.ReadOnly = True
        Me.Tot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tot.Size = New System.Drawing.Size(113, 14)
        Me.Tot.TabIndex = 33
        Me.Tot.TabStop = False
        '
        'Sal5
        '
        Me.Sal5.AcceptsReturn = True
        Me.Sal5.BackColor = System.Drawing.SystemColors.Window
        Me.Sal5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal5.ForeColor = System.Drawing.Color.Black
        Me.Sal5.Location = New System.Drawing.Point(224, 112)
        Me.Sal5.MaxLength = 9
        Me.Sal5.Name = "Sal5"
        Me.Sal5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal5.Size = New System.Drawing.Size(73, 21)
        Me.Sal5.TabIndex = 22
        '
        'Sal4
        '
        Me.Sal4.AcceptsReturn = True
        Me.Sal4.BackColor = System.Drawing.SystemColors.Window
        Me.Sal4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal4.ForeColor = System.Drawing.Color.Black
        Me.Sal4.Location = New System.Drawing.Point(224, 88)
        Me.Sal4.MaxLength = 9
        Me.Sal4.Name = "Sal4"
        Me.Sal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal4.Size = New System.Drawing.Size(73, 21)
        Me.Sal4.TabIndex = 21
        '
        'Sal6
        '
        Me.Sal6.AcceptsReturn = True
        Me.Sal6.BackColor = System.Drawing.SystemColors.Window
        Me.Sal6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal6.ForeColor = System.Drawing.Color.Black
        Me.Sal6.Location = New System.Drawing.Point(224, 136)
        Me.Sal6.MaxLength = 9
        Me.Sal6.Name = "Sal6"
        Me.Sal6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal6.Size = New System.Drawing.Size(73, 21)
        Me.Sal6.TabIndex = 23
        '
        'Sal1
        '
        Me.Sal1.AcceptsReturn = True
        Me.Sal1.BackColor = System.Drawing.SystemColors.Window
        Me.Sal1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sal1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Sal1.ForeColor = System.Drawing.Color.Black
        Me.Sal1.Location = New System.Drawing.Point(224, 16)
        Me.Sal1.MaxLength = 9
        Me.Sal1.Name = "Sal1"
        Me.Sal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sal1.Size = New System.Drawing.Size(73, 21)
        Me.Sal1.TabIndex = 18
        '
        '_saldesc_1
        '
        Me._saldesc_1.AutoSize = True
        Me._saldesc_1.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.saldesc.SetIndex(Me._saldesc_1, CType(1, Short))
        Me._saldesc_1.Location = New System.Drawing.Point(304, 16)
        Me._saldesc_1.Name = "_saldesc_1"
        Me._saldesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_1.Size = New System.Drawing.Size(56, 13)
        Me._saldesc_1.TabIndex = 63
        Me._saldesc_1.Text = " حقوق پايه"
        '
        '_saldesc_6
        '
        Me._saldesc_6.AutoSize = True
        Me._saldesc_6.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_6, CType(6, Short))
        Me._saldesc_6.Location = New System.Drawing.Point(304, 136)
        Me._saldesc_6.Name = "_saldesc_6"
        Me._saldesc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_6.Size = New System.Drawing.Size(62, 13)
        Me._saldesc_6.TabIndex = 62
        Me._saldesc_6.Text = " عائله مندي"
        '
        '_saldesc_4
        '
        Me._saldesc_4.AutoSize = True
        Me._saldesc_4.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_4, CType(4, Short))
        Me._saldesc_4.Location = New System.Drawing.Point(304, 88)
        Me._saldesc_4.Name = "_saldesc_4"
        Me._saldesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_4.Size = New System.Drawing.Size(59, 13)
        Me._saldesc_4.TabIndex = 61
        Me._saldesc_4.Text = "حق مسكن"
        '
        '_saldesc_5
        '
        Me._saldesc_5.AutoSize = True
        Me._saldesc_5.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_5, CType(5, Short))
        Me._saldesc_5.Location = New System.Drawing.Point(304, 112)
        Me._saldesc_5.Name = "_saldesc_5"
        Me._saldesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_5.Size = New System.Drawing.Size(56, 13)
        Me._saldesc_5.TabIndex = 60
        Me._saldesc_5.Text = "حق خواربار"
        '
        '_saldesc_8
        '
        Me._saldesc_8.AutoSize = True
        Me._saldesc_8.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_8, CType(8, Short))
        Me._saldesc_8.Location = New System.Drawing.Point(88, 40)
        Me._saldesc_8.Name = "_saldesc_8"
        Me._saldesc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_8.Size = New System.Drawing.Size(55, 13)
        Me._saldesc_8.TabIndex = 59
        Me._saldesc_8.Text = " ساير مزايا"
        '
        '_saldesc_7
        '
        Me._saldesc_7.AutoSize = True
        Me._saldesc_7.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_7, CType(7, Short))
        Me._saldesc_7.Location = New System.Drawing.Point(88, 16)
        Me._saldesc_7.Name = "_saldesc_7"
        Me._saldesc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_7.Size = New System.Drawing.Size(74, 13)
        Me._saldesc_7.TabIndex = 58
        Me._saldesc_7.Text = " حق مسئوليت"
        '
        '_saldesc_9
        '
        Me._saldesc_9.AutoSize = True
        Me._saldesc_9.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_9, CType(9, Short))
        Me._saldesc_9.Location = New System.Drawing.Point(88, 64)
        Me._saldesc_9.Name = "_saldesc_9"
        Me._saldesc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_9.Size = New System.Drawing.Size(58, 13)
        Me._saldesc_9.TabIndex = 57
        Me._saldesc_9.Text = " مزدسنوات"
        '
        '_saldesc_11
        '
        Me._saldesc_11.AutoSize = True
        Me._saldesc_11.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_11, CType(11, Short))
        Me._saldesc_11.Location = New System.Drawing.Point(88, 112)
        Me._saldesc_11.Name = "_saldesc_11"
        Me._saldesc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_11.Size = New System.Drawing.Size(58, 13)
        Me._saldesc_11.TabIndex = 56
        Me._saldesc_11.Text = " پايه سالانه"
        '
        '_saldesc_10
        '
        Me._saldesc_10.AutoSize = True
        Me._saldesc_10.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_10, CType(10, Short))
        Me._saldesc_10.Location = New System.Drawing.Point(88, 88)
        Me._saldesc_10.Name = "_saldesc_10"
        Me._saldesc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_10.Size = New System.Drawing.Size(62, 13)
        Me._saldesc_10.TabIndex = 55
        Me._saldesc_10.Text = " پايه تجمعي"
        '
        '_saldesc_2
        '
        Me._saldesc_2.AutoSize = True
        Me._saldesc_2.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_2, CType(2, Short))
        Me._saldesc_2.Location = New System.Drawing.Point(304, 40)
        Me._saldesc_2.Name = "_saldesc_2"
        Me._saldesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_2.Size = New System.Drawing.Size(86, 13)
        Me._saldesc_2.TabIndex = 54
        Me._saldesc_2.Text = " فوق العاده شغل"
        '
        '_saldesc_3
        '
        Me._saldesc_3.AutoSize = True
        Me._saldesc_3.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_3, CType(3, Short))
        Me._saldesc_3.Location = New System.Drawing.Point(304, 64)
        Me._saldesc_3.Name = "_saldesc_3"
        Me._saldesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_3.Size = New System.Drawing.Size(52, 13)
        Me._saldesc_3.TabIndex = 53
        Me._saldesc_3.Text = " حق جذب"
        '
        '_saldesc_12
        '
        Me._saldesc_12.AutoSize = True
        Me._saldesc_12.BackColor = System.Drawing.SystemColors.Control
        Me._saldesc_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._saldesc_12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._saldesc_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.saldesc.SetIndex(Me._saldesc_12, CType(12, Short))
        Me._saldesc_12.Location = New System.Drawing.Point(88, 136)
        Me._saldesc_12.Name = "_saldesc_12"
        Me._saldesc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._saldesc_12.Size = New System.Drawing.Size(68, 13)
        Me._saldesc_12.TabIndex = 52
        Me._saldesc_12.Text = " تفاوت تطبيق"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(128, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = " جمع حقوق و مزايا"
        '
        'l3
        '
        Me.l3.BackColor = System.Drawing.SystemColors.Control
        Me.l3.Controls.Add(Me.Report1)
        Me.l3.Controls.Add(Me.m_exit)
        Me.l3.Controls.Add(Me.m_new)
        Me.l3.Controls.Add(Me.m_Save)
        Me.l3.Controls.Add(Me.M_isu)
        Me.l3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l3.Location = New System.Drawing.Point(0, 244)
        Me.l3.Name = "l3"
        Me.l3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l3.Size = New System.Drawing.Size(105, 187)
        Me.l3.TabIndex = 43
        Me.l3.TabStop = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(72, 152)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 0
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(13, 137)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(69, 34)
        Me.m_exit.TabIndex = 34
        Me.m_exit.Text = "خروج"
        Me.m_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_new
        '
        Me.m_new.BackColor = System.Drawing.SystemColors.Control
        Me.m_new.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_new.Enabled = False
        Me.m_new.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_new.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_new.Image = CType(resources.GetObject("m_new.Image"), System.Drawing.Image)
        Me.m_new.Location = New System.Drawing.Point(13, 97)
        Me.m_new.Name = "m_new"
        Me.m_new.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_new.Size = New System.Drawing.Size(69, 34)
        Me.m_new.TabIndex = 32
        Me.m_new.Text = "جديد"
        Me.m_new.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_new.UseVisualStyleBackColor = False
        '
        'm_Save
        '
        Me.m_Save.BackColor = System.Drawing.SystemColors.Control
        Me.m_Save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Save.Enabled = False
        Me.m_Save.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Save.Image = CType(resources.GetObject("m_Save.Image"), System.Drawing.Image)
        Me.m_Save.Location = New System.Drawing.Point(13, 17)
        Me.m_Save.Name = "m_Save"
        Me.m_Save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Save.Size = New System.Drawing.Size(69, 34)
        Me.m_Save.TabIndex = 30
        Me.m_Save.Text = "ثبت"
        Me.m_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_Save.UseVisualStyleBackColor = False
        '
        'M_isu
        '
        Me.M_isu.BackColor = System.Drawing.SystemColors.Control
        Me.M_isu.Cursor = System.Windows.Forms.Cursors.Default
        Me.M_isu.Enabled = False
        Me.M_isu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.M_isu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.M_isu.Image = CType(resources.GetObject("M_isu.Image"), System.Drawing.Image)
        Me.M_isu.Location = New System.Drawing.Point(13, 57)
        Me.M_isu.Name = "M_isu"
        Me.M_isu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.M_isu.Size = New System.Drawing.Size(69, 34)
        Me.M_isu.TabIndex = 31
        Me.M_isu.Text = "صدور"
        Me.M_isu.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.M_isu.UseVisualStyleBackColor = False
        '
        'l1
        '
        Me.l1.BackColor = System.Drawing.SystemColors.Control
        Me.l1.Controls.Add(Me.AstGroupCode)
        Me.l1.Controls.Add(Me.idOrderType)
        Me.l1.Controls.Add(Me.JobDesc)
        Me.l1.Controls.Add(Me.txtPoststr)
        Me.l1.Controls.Add(Me.txtPost)
        Me.l1.Controls.Add(Me.JobCode)
        Me.l1.Controls.Add(Me.Pcode)
        Me.l1.Controls.Add(Me.CostCode)
        Me.l1.Controls.Add(Me.OrderNo)
        Me.l1.Controls.Add(Me.Depcode)
        Me.l1.Controls.Add(Me.txtEmpLevel)
        Me.l1.Controls.Add(Me.DepDesc)
        Me.l1.Controls.Add(Me.Group)
        Me.l1.Controls.Add(Me.Base)
        Me.l1.Controls.Add(Me.salaryType)
        Me.l1.Controls.Add(Me.OrderDesc)
        Me.l1.Controls.Add(Me.CostDesc)
        Me.l1.Controls.Add(Me.Family)
        Me.l1.Controls.Add(Me.ActDate)
        Me.l1.Controls.Add(Me.OrderDate)
        Me.l1.Controls.Add(Me.CalcDate)
        Me.l1.Controls.Add(Me.ExpireDateStr)
        Me.l1.Controls.Add(Me.AutoDelay)
        Me.l1.Controls.Add(Me.Label3)
        Me.l1.Controls.Add(Me.Label7)
        Me.l1.Controls.Add(Me.Label6)
        Me.l1.Controls.Add(Me._Label1_9)
        Me.l1.Controls.Add(Me._Label1_8)
        Me.l1.Controls.Add(Me._Label1_7)
        Me.l1.Controls.Add(Me._Label1_6)
        Me.l1.Controls.Add(Me.Label5)
        Me.l1.Controls.Add(Me.Label9)
        Me.l1.Controls.Add(Me.Label13)
        Me.l1.Controls.Add(Me._Label1_5)
        Me.l1.Controls.Add(Me._Label1_4)
        Me.l1.Controls.Add(Me._Label1_3)
        Me.l1.Controls.Add(Me._Label1_2)
        Me.l1.Controls.Add(Me._Label1_1)
        Me.l1.Controls.Add(Me.Label14)
        Me.l1.Controls.Add(Me.Label4)
        Me.l1.Controls.Add(Me.Label2)
        Me.l1.Controls.Add(Me._Label1_0)
        Me.l1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.l1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l1.Location = New System.Drawing.Point(0, 0)
        Me.l1.Name = "l1"
        Me.l1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l1.Size = New System.Drawing.Size(505, 248)
        Me.l1.TabIndex = 37
        Me.l1.TabStop = False
        '
        'AstGroupCode
        '
        Me.AstGroupCode.DisplayMember = "AstGroupDesc"
        Me.AstGroupCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AstGroupCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstGroupCode.Location = New System.Drawing.Point(330, 137)
        Me.AstGroupCode.Name = "AstGroupCode"
        Me.AstGroupCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstGroupCode.Size = New System.Drawing.Size(88, 21)
        Me.AstGroupCode.TabIndex = 6
        Me.AstGroupCode.ValueMember = "AstGroupCode"
        '
        'idOrderType
        '
        Me.idOrderType.DisplayMember = "BaseDesc"
        Me.idOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idOrderType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.idOrderType.Location = New System.Drawing.Point(160, 159)
        Me.idOrderType.Name = "idOrderType"
        Me.idOrderType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.idOrderType.Size = New System.Drawing.Size(258, 21)
        Me.idOrderType.TabIndex = 7
        Me.idOrderType.ValueMember = "idBase"
        '
        'JobDesc
        '
        Me.JobDesc.AcceptsReturn = True
        Me.JobDesc.BackColor = System.Drawing.SystemColors.Control
        Me.JobDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.JobDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.JobDesc.Enabled = False
        Me.JobDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.JobDesc.ForeColor = System.Drawing.Color.Blue
        Me.JobDesc.Location = New System.Drawing.Point(160, 71)
        Me.JobDesc.MaxLength = 35
        Me.JobDesc.Name = "JobDesc"
        Me.JobDesc.ReadOnly = True
        Me.JobDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JobDesc.Size = New System.Drawing.Size(169, 21)
        Me.JobDesc.TabIndex = 72
        Me.JobDesc.TabStop = False
        Me.JobDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoststr
        '
        Me.txtPoststr.AcceptsReturn = True
        Me.txtPoststr.BackColor = System.Drawing.SystemColors.Control
        Me.txtPoststr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPoststr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPoststr.Enabled = False
        Me.txtPoststr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPoststr.ForeColor = System.Drawing.Color.Blue
        Me.txtPoststr.Location = New System.Drawing.Point(160, 93)
        Me.txtPoststr.MaxLength = 0
        Me.txtPoststr.Name = "txtPoststr"
        Me.txtPoststr.ReadOnly = True
        Me.txtPoststr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPoststr.Size = New System.Drawing.Size(169, 21)
        Me.txtPoststr.TabIndex = 74
        Me.txtPoststr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPost
        '
        Me.txtPost.AcceptsReturn = True
        Me.txtPost.BackColor = System.Drawing.SystemColors.Window
        Me.txtPost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPost.Enabled = False
        Me.txtPost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPost.Location = New System.Drawing.Point(330, 93)
        Me.txtPost.MaxLength = 8
        Me.txtPost.Name = "txtPost"
        Me.txtPost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPost.Size = New System.Drawing.Size(89, 21)
        Me.txtPost.TabIndex = 5
        Me.txtPost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'JobCode
        '
        Me.JobCode.AcceptsReturn = True
        Me.JobCode.BackColor = System.Drawing.SystemColors.Window
        Me.JobCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.JobCode.Enabled = False
        Me.JobCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.JobCode.ForeColor = System.Drawing.Color.Black
        Me.JobCode.Location = New System.Drawing.Point(330, 71)
        Me.JobCode.MaxLength = 8
        Me.JobCode.Name = "JobCode"
        Me.JobCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JobCode.Size = New System.Drawing.Size(89, 21)
        Me.JobCode.TabIndex = 3
        Me.JobCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pcode
        '
        Me.Pcode.AcceptsReturn = True
        Me.Pcode.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Pcode.ForeColor = System.Drawing.Color.Black
        Me.Pcode.Location = New System.Drawing.Point(330, 5)
        Me.Pcode.MaxLength = 8
        Me.Pcode.Name = "Pcode"
        Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode.Size = New System.Drawing.Size(89, 21)
        Me.Pcode.TabIndex = 0
        Me.Pcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CostCode
        '
        Me.CostCode.AcceptsReturn = True
        Me.CostCode.BackColor = System.Drawing.SystemColors.Window
        Me.CostCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CostCode.Enabled = False
        Me.CostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CostCode.ForeColor = System.Drawing.Color.Black
        Me.CostCode.Location = New System.Drawing.Point(330, 115)
        Me.CostCode.MaxLength = 8
        Me.CostCode.Name = "CostCode"
        Me.CostCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CostCode.Size = New System.Drawing.Size(89, 21)
        Me.CostCode.TabIndex = 4
        Me.CostCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OrderNo
        '
        Me.OrderNo.AcceptsReturn = True
        Me.OrderNo.BackColor = System.Drawing.SystemColors.Window
        Me.OrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderNo.ForeColor = System.Drawing.Color.Black
        Me.OrderNo.Location = New System.Drawing.Point(330, 27)
        Me.OrderNo.MaxLength = 10
        Me.OrderNo.Name = "OrderNo"
        Me.OrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderNo.Size = New System.Drawing.Size(89, 21)
        Me.OrderNo.TabIndex = 1
        Me.OrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Depcode
        '
        Me.Depcode.AcceptsReturn = True
        Me.Depcode.BackColor = System.Drawing.SystemColors.Window
        Me.Depcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Depcode.Enabled = False
        Me.Depcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Depcode.ForeColor = System.Drawing.Color.Black
        Me.Depcode.Location = New System.Drawing.Point(330, 49)
        Me.Depcode.MaxLength = 8
        Me.Depcode.Name = "Depcode"
        Me.Depcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Depcode.Size = New System.Drawing.Size(89, 21)
        Me.Depcode.TabIndex = 2
        Me.Depcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEmpLevel
        '
        Me.txtEmpLevel.AcceptsReturn = True
        Me.txtEmpLevel.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmpLevel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmpLevel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtEmpLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmpLevel.Location = New System.Drawing.Point(8, 159)
        Me.txtEmpLevel.MaxLength = 8
        Me.txtEmpLevel.Name = "txtEmpLevel"
        Me.txtEmpLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmpLevel.Size = New System.Drawing.Size(74, 21)
        Me.txtEmpLevel.TabIndex = 16
        Me.txtEmpLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DepDesc
        '
        Me.DepDesc.AcceptsReturn = True
        Me.DepDesc.BackColor = System.Drawing.SystemColors.Control
        Me.DepDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DepDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DepDesc.Enabled = False
        Me.DepDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DepDesc.ForeColor = System.Drawing.Color.Blue
        Me.DepDesc.Location = New System.Drawing.Point(160, 49)
        Me.DepDesc.MaxLength = 35
        Me.DepDesc.Name = "DepDesc"
        Me.DepDesc.ReadOnly = True
        Me.DepDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DepDesc.Size = New System.Drawing.Size(169, 21)
        Me.DepDesc.TabIndex = 65
        Me.DepDesc.TabStop = False
        Me.DepDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Group
        '
        Me.Group.AcceptsReturn = True
        Me.Group.BackColor = System.Drawing.SystemColors.Window
        Me.Group.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Group.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Group.ForeColor = System.Drawing.Color.Black
        Me.Group.Location = New System.Drawing.Point(8, 115)
        Me.Group.MaxLength = 8
        Me.Group.Name = "Group"
        Me.Group.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Group.Size = New System.Drawing.Size(74, 21)
        Me.Group.TabIndex = 14
        Me.Group.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Base
        '
        Me.Base.AcceptsReturn = True
        Me.Base.BackColor = System.Drawing.SystemColors.Window
        Me.Base.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Base.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Base.ForeColor = System.Drawing.Color.Black
        Me.Base.Location = New System.Drawing.Point(8, 137)
        Me.Base.MaxLength = 8
        Me.Base.Name = "Base"
        Me.Base.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Base.Size = New System.Drawing.Size(74, 21)
        Me.Base.TabIndex = 15
        Me.Base.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'salaryType
        '
        Me.salaryType.BackColor = System.Drawing.SystemColors.Window
        Me.salaryType.Cursor = System.Windows.Forms.Cursors.Default
        Me.salaryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.salaryType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.salaryType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.salaryType.Location = New System.Drawing.Point(160, 137)
        Me.salaryType.Name = "salaryType"
        Me.salaryType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.salaryType.Size = New System.Drawing.Size(104, 21)
        Me.salaryType.TabIndex = 8
        '
        'OrderDesc
        '
        Me.OrderDesc.AcceptsReturn = True
        Me.OrderDesc.BackColor = System.Drawing.SystemColors.Window
        Me.OrderDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderDesc.ForeColor = System.Drawing.Color.Black
        Me.OrderDesc.Location = New System.Drawing.Point(8, 189)
        Me.OrderDesc.MaxLength = 0
        Me.OrderDesc.Multiline = True
        Me.OrderDesc.Name = "OrderDesc"
        Me.OrderDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OrderDesc.Size = New System.Drawing.Size(411, 51)
        Me.OrderDesc.TabIndex = 17
        Me.OrderDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CostDesc
        '
        Me.CostDesc.AcceptsReturn = True
        Me.CostDesc.BackColor = System.Drawing.SystemColors.Control
        Me.CostDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CostDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CostDesc.Enabled = False
        Me.CostDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CostDesc.ForeColor = System.Drawing.Color.Blue
        Me.CostDesc.Location = New System.Drawing.Point(160, 115)
        Me.CostDesc.MaxLength = 35
        Me.CostDesc.Name = "CostDesc"
        Me.CostDesc.ReadOnly = True
        Me.CostDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CostDesc.Size = New System.Drawing.Size(169, 21)
        Me.CostDesc.TabIndex = 36
        Me.CostDesc.TabStop = False
        Me.CostDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Family
        '
        Me.Family.AcceptsReturn = True
        Me.Family.BackColor = System.Drawing.SystemColors.Control
        Me.Family.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Family.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Family.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Family.ForeColor = System.Drawing.Color.Blue
        Me.Family.Location = New System.Drawing.Point(160, 5)
        Me.Family.MaxLength = 35
        Me.Family.Name = "Family"
        Me.Family.ReadOnly = True
        Me.Family.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Family.Size = New System.Drawing.Size(169, 21)
        Me.Family.TabIndex = 35
        Me.Family.TabStop = False
        Me.Family.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ActDate
        '
        Me.ActDate.AllowPromptAsInput = False
        Me.ActDate.Enabled = False
        Me.ActDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ActDate.Location = New System.Drawing.Point(8, 27)
        Me.ActDate.Mask = "####/##/##"
        Me.ActDate.Name = "ActDate"
        Me.ActDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActDate.Size = New System.Drawing.Size(74, 21)
        Me.ActDate.TabIndex = 10
        Me.ActDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ActDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'OrderDate
        '
        Me.OrderDate.AllowPromptAsInput = False
        Me.OrderDate.Enabled = False
        Me.OrderDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderDate.Location = New System.Drawing.Point(8, 5)
        Me.OrderDate.Mask = "####/##/##"
        Me.OrderDate.Name = "OrderDate"
        Me.OrderDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderDate.Size = New System.Drawing.Size(74, 21)
        Me.OrderDate.TabIndex = 9
        Me.OrderDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OrderDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'CalcDate
        '
        Me.CalcDate.AllowPromptAsInput = False
        Me.CalcDate.Enabled = False
        Me.CalcDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CalcDate.Location = New System.Drawing.Point(8, 49)
        Me.CalcDate.Mask = "####/##"
        Me.CalcDate.Name = "CalcDate"
        Me.CalcDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalcDate.Size = New System.Drawing.Size(74, 21)
        Me.CalcDate.TabIndex = 11
        Me.CalcDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CalcDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'ExpireDateStr
        '
        Me.ExpireDateStr.AllowPromptAsInput = False
        Me.ExpireDateStr.Enabled = False
        Me.ExpireDateStr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpireDateStr.Location = New System.Drawing.Point(8, 93)
        Me.ExpireDateStr.Mask = "####/##/##"
        Me.ExpireDateStr.Name = "ExpireDateStr"
        Me.ExpireDateStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpireDateStr.Size = New System.Drawing.Size(74, 21)
        Me.ExpireDateStr.TabIndex = 13
        Me.ExpireDateStr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ExpireDateStr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'AutoDelay
        '
        Me.AutoDelay.BackColor = System.Drawing.SystemColors.Control
        Me.AutoDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoDelay.Location = New System.Drawing.Point(59, 71)
        Me.AutoDelay.Name = "AutoDelay"
        Me.AutoDelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AutoDelay.Size = New System.Drawing.Size(19, 19)
        Me.AutoDelay.TabIndex = 12
        Me.AutoDelay.Text = " محاسبه معوقه :"
        Me.AutoDelay.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(424, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = " شغل"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(96, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "رتبه"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(425, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "پست سازماني"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_9
        '
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(84, 71)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(78, 13)
        Me._Label1_9.TabIndex = 69
        Me._Label1_9.Text = " محاسبه معوقه"
        '
        '_Label1_8
        '
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(88, 93)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(62, 13)
        Me._Label1_8.TabIndex = 68
        Me._Label1_8.Text = " تاريخ انقضاء"
        '
        '_Label1_7
        '
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(118, 92)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(0, 13)
        Me._Label1_7.TabIndex = 67
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(88, 49)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(64, 13)
        Me._Label1_6.TabIndex = 66
        Me._Label1_6.Text = " ماه محاسبه"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(424, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "گروه فعالیت"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(431, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "نوع حكم  "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(265, 137)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "نوع حقوق  "
        '
        '_Label1_5
        '
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(425, 192)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(54, 13)
        Me._Label1_5.TabIndex = 49
        Me._Label1_5.Text = "شرح حكم"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(88, 137)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(25, 13)
        Me._Label1_4.TabIndex = 48
        Me._Label1_4.Text = " پايه"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(88, 115)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(30, 13)
        Me._Label1_3.TabIndex = 47
        Me._Label1_3.Text = " گروه"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(88, 27)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(52, 13)
        Me._Label1_2.TabIndex = 46
        Me._Label1_2.Text = " تاريخ اجرا"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(85, 5)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(55, 13)
        Me._Label1_1.TabIndex = 45
        Me._Label1_1.Text = " تاريخ حكم"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(424, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = " شماره حكم "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(424, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "مرکز فعالیت"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(424, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = " واحدسازماني"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(424, 5)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(55, 13)
        Me._Label1_0.TabIndex = 38
        Me._Label1_0.Text = " كد پرسنل"
        '
        'frmSalaryOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(507, 431)
        Me.Controls.Add(Me.l2)
        Me.Controls.Add(Me.l3)
        Me.Controls.Add(Me.l1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(103, 82)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalaryOrder"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "حقوق مبنا"
        Me.l2.ResumeLayout(False)
        Me.l2.PerformLayout()
        Me.l3.ResumeLayout(False)
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.l1.ResumeLayout(False)
        Me.l1.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.saldesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
