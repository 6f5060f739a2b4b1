Partial Class frmAccDocuments
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccDocuments))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.cmbDocStatus = New System.Windows.Forms.ComboBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.TotalDocNo = New System.Windows.Forms.TextBox
        Me.AlDocNo = New System.Windows.Forms.TextBox
        Me.TempDocNo = New System.Windows.Forms.TextBox
        Me.DocDesc = New System.Windows.Forms.TextBox
        Me.FinancYear = New System.Windows.Forms.TextBox
        Me.SemiDocDate = New System.Windows.Forms.MaskedTextBox
        Me.txtSysDesc = New System.Windows.Forms.TextBox
        Me.lblDocStatus = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripSeparator
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripSeparator
        Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button5 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button6 = New System.Windows.Forms.ToolStripSeparator
        Me._Toolbar1_Button7 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button8 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button9 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button10 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button11 = New System.Windows.Forms.ToolStripButton
        Me.ssCommand2 = New System.Windows.Forms.ToolStripButton
        Me.label10 = New System.Windows.Forms.ToolStripTextBox
        Me.ssCommand1 = New System.Windows.Forms.ToolStripButton
        Me.cmdMoveFilter = New System.Windows.Forms.ToolStripButton
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Remain = New System.Windows.Forms.TextBox
        Me.SumCredPrice = New System.Windows.Forms.TextBox
        Me.SumDebtPrice = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.AccDesc = New System.Windows.Forms.Label
        Me.Report1 = New AxCrystal.AxCrystalReport
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.txtWaitMsg = New System.Windows.Forms.TextBox
        Me.crsDocAnalyz = New AxCrystal.AxCrystalReport
        Me.txtTemp = New System.Windows.Forms.TextBox
        Me.Frame2.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.crsDocAnalyz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Enabled = False
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(8, 8)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdNew.Size = New System.Drawing.Size(61, 25)
        Me.cmdNew.TabIndex = 5
        Me.cmdNew.Text = "جديد"
        Me.ToolTip1.SetToolTip(Me.cmdNew, "جديد")
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(72, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(59, 25)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "ثبت"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(8, 56)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExit.Size = New System.Drawing.Size(41, 12)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.TabStop = False
        Me.cmdExit.Text = "خروج"
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Command1)
        Me.Frame2.Controls.Add(Me.cmbDocStatus)
        Me.Frame2.Controls.Add(Me.txtUserName)
        Me.Frame2.Controls.Add(Me.TotalDocNo)
        Me.Frame2.Controls.Add(Me.AlDocNo)
        Me.Frame2.Controls.Add(Me.TempDocNo)
        Me.Frame2.Controls.Add(Me.DocDesc)
        Me.Frame2.Controls.Add(Me.FinancYear)
        Me.Frame2.Controls.Add(Me.SemiDocDate)
        Me.Frame2.Controls.Add(Me.txtSysDesc)
        Me.Frame2.Controls.Add(Me.lblDocStatus)
        Me.Frame2.Controls.Add(Me.Line1)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Andalus", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 24)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(664, 91)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(364, 4)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(25, 25)
        Me.Command1.TabIndex = 34
        Me.Command1.Text = "باز"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmbDocStatus
        '
        Me.cmbDocStatus.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDocStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDocStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbDocStatus.ForeColor = System.Drawing.Color.Blue
        Me.cmbDocStatus.Items.AddRange(New Object() {"بررسي نشده", "تاييد نشده ", "تاييد شده"})
        Me.cmbDocStatus.Location = New System.Drawing.Point(8, 64)
        Me.cmbDocStatus.Name = "cmbDocStatus"
        Me.cmbDocStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbDocStatus.Size = New System.Drawing.Size(81, 22)
        Me.cmbDocStatus.TabIndex = 29
        Me.cmbDocStatus.TabStop = False
        Me.cmbDocStatus.Visible = False
        '
        'txtUserName
        '
        Me.txtUserName.AcceptsReturn = True
        Me.txtUserName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtUserName.ForeColor = System.Drawing.Color.Blue
        Me.txtUserName.Location = New System.Drawing.Point(34, 6)
        Me.txtUserName.MaxLength = 30
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.ReadOnly = True
        Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtUserName.Size = New System.Drawing.Size(188, 21)
        Me.txtUserName.TabIndex = 28
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalDocNo
        '
        Me.TotalDocNo.AcceptsReturn = True
        Me.TotalDocNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotalDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TotalDocNo.Enabled = False
        Me.TotalDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TotalDocNo.ForeColor = System.Drawing.Color.Black
        Me.TotalDocNo.Location = New System.Drawing.Point(36, 40)
        Me.TotalDocNo.MaxLength = 5
        Me.TotalDocNo.Name = "TotalDocNo"
        Me.TotalDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalDocNo.Size = New System.Drawing.Size(41, 21)
        Me.TotalDocNo.TabIndex = 11
        Me.TotalDocNo.Text = "ندارد"
        Me.TotalDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AlDocNo
        '
        Me.AlDocNo.AcceptsReturn = True
        Me.AlDocNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AlDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AlDocNo.Enabled = False
        Me.AlDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AlDocNo.ForeColor = System.Drawing.Color.Black
        Me.AlDocNo.Location = New System.Drawing.Point(160, 40)
        Me.AlDocNo.MaxLength = 5
        Me.AlDocNo.Name = "AlDocNo"
        Me.AlDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AlDocNo.Size = New System.Drawing.Size(41, 21)
        Me.AlDocNo.TabIndex = 10
        Me.AlDocNo.Text = "ندارد"
        Me.AlDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TempDocNo
        '
        Me.TempDocNo.AcceptsReturn = True
        Me.TempDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.TempDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TempDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TempDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TempDocNo.ForeColor = System.Drawing.Color.Black
        Me.TempDocNo.Location = New System.Drawing.Point(504, 40)
        Me.TempDocNo.MaxLength = 5
        Me.TempDocNo.Name = "TempDocNo"
        Me.TempDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TempDocNo.Size = New System.Drawing.Size(41, 21)
        Me.TempDocNo.TabIndex = 0
        Me.TempDocNo.Text = "جديد"
        Me.TempDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DocDesc
        '
        Me.DocDesc.AcceptsReturn = True
        Me.DocDesc.BackColor = System.Drawing.SystemColors.Window
        Me.DocDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DocDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DocDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DocDesc.ForeColor = System.Drawing.Color.Black
        Me.DocDesc.Location = New System.Drawing.Point(192, 64)
        Me.DocDesc.MaxLength = 100
        Me.DocDesc.Name = "DocDesc"
        Me.DocDesc.ReadOnly = True
        Me.DocDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DocDesc.Size = New System.Drawing.Size(356, 21)
        Me.DocDesc.TabIndex = 2
        Me.DocDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.Color.Black
        Me.FinancYear.Location = New System.Drawing.Point(506, 8)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.ReadOnly = True
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(41, 21)
        Me.FinancYear.TabIndex = 8
        Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SemiDocDate
        '
        Me.SemiDocDate.AllowPromptAsInput = False
        Me.SemiDocDate.BackColor = System.Drawing.Color.White
        Me.SemiDocDate.Enabled = False
        Me.SemiDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SemiDocDate.ForeColor = System.Drawing.Color.Black
        Me.SemiDocDate.Location = New System.Drawing.Point(336, 40)
        Me.SemiDocDate.Mask = "####/##/##"
        Me.SemiDocDate.Name = "SemiDocDate"
        Me.SemiDocDate.Size = New System.Drawing.Size(74, 21)
        Me.SemiDocDate.TabIndex = 1
        '
        'txtSysDesc
        '
        Me.txtSysDesc.AcceptsReturn = True
        Me.txtSysDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSysDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSysDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSysDesc.ForeColor = System.Drawing.Color.Blue
        Me.txtSysDesc.Location = New System.Drawing.Point(224, 6)
        Me.txtSysDesc.MaxLength = 30
        Me.txtSysDesc.Name = "txtSysDesc"
        Me.txtSysDesc.ReadOnly = True
        Me.txtSysDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSysDesc.Size = New System.Drawing.Size(163, 21)
        Me.txtSysDesc.TabIndex = 9
        Me.txtSysDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDocStatus
        '
        Me.lblDocStatus.AutoSize = True
        Me.lblDocStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDocStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDocStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDocStatus.ForeColor = System.Drawing.Color.Red
        Me.lblDocStatus.Location = New System.Drawing.Point(103, 64)
        Me.lblDocStatus.Name = "lblDocStatus"
        Me.lblDocStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDocStatus.Size = New System.Drawing.Size(57, 14)
        Me.lblDocStatus.TabIndex = 30
        Me.lblDocStatus.Text = "وضعيت سند :"
        Me.lblDocStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDocStatus.Visible = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.Window
        Me.Line1.Location = New System.Drawing.Point(1, 32)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(663, 1)
        Me.Line1.TabIndex = 39
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(83, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = ": شماره كل"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(208, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = ":شماره دايم"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(552, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = ": شماره سند"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(392, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = ": ثبت كننده "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(552, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = ": شرح سند"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(555, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = ": سال مالي "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(416, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = ": تاريخ سند  "
        '
        'Toolbar1
        '
        Me.Toolbar1.ImageList = Me.ImageList1
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4, Me._Toolbar1_Button5, Me._Toolbar1_Button6, Me._Toolbar1_Button7, Me._Toolbar1_Button8, Me._Toolbar1_Button9, Me._Toolbar1_Button10, Me._Toolbar1_Button11, Me.ssCommand2, Me.label10, Me.ssCommand1, Me.cmdMoveFilter})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Toolbar1.Size = New System.Drawing.Size(675, 25)
        Me.Toolbar1.TabIndex = 27
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(44, 22)
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.AutoSize = False
        Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button2.Name = "Exit"
        Me._Toolbar1_Button2.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button2.ToolTipText = "خروج"
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.AutoSize = False
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Size = New System.Drawing.Size(44, 22)
        '
        '_Toolbar1_Button4
        '
        Me._Toolbar1_Button4.AutoSize = False
        Me._Toolbar1_Button4.Enabled = False
        Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button4.Name = "Issu"
        Me._Toolbar1_Button4.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button4.ToolTipText = "چاپ"
        '
        '_Toolbar1_Button5
        '
        Me._Toolbar1_Button5.AutoSize = False
        Me._Toolbar1_Button5.Enabled = False
        Me._Toolbar1_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button5.Name = "Del"
        Me._Toolbar1_Button5.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button5.ToolTipText = "حذف"
        '
        '_Toolbar1_Button6
        '
        Me._Toolbar1_Button6.AutoSize = False
        Me._Toolbar1_Button6.Name = "_Toolbar1_Button6"
        Me._Toolbar1_Button6.Size = New System.Drawing.Size(44, 22)
        '
        '_Toolbar1_Button7
        '
        Me._Toolbar1_Button7.AutoSize = False
        Me._Toolbar1_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button7.Name = "Load"
        Me._Toolbar1_Button7.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button7.ToolTipText = "بازيابي پيش"
        '
        '_Toolbar1_Button8
        '
        Me._Toolbar1_Button8.AutoSize = False
        Me._Toolbar1_Button8.Enabled = False
        Me._Toolbar1_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button8.Name = "PreSave"
        Me._Toolbar1_Button8.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button8.ToolTipText = "ثبت پيش نويس"
        '
        '_Toolbar1_Button9
        '
        Me._Toolbar1_Button9.AutoSize = False
        Me._Toolbar1_Button9.Enabled = False
        Me._Toolbar1_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button9.Name = "SaveAs"
        Me._Toolbar1_Button9.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button9.ToolTipText = "ثبت سند مشابه"
        '
        '_Toolbar1_Button10
        '
        Me._Toolbar1_Button10.AutoSize = False
        Me._Toolbar1_Button10.Enabled = False
        Me._Toolbar1_Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button10.Name = "MyIssu"
        Me._Toolbar1_Button10.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button10.ToolTipText = "چاپ سه ستوني اختصاصي"
        '
        '_Toolbar1_Button11
        '
        Me._Toolbar1_Button11.AutoSize = False
        Me._Toolbar1_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button11.Name = "_Toolbar1_Button11"
        Me._Toolbar1_Button11.Size = New System.Drawing.Size(44, 22)
        Me._Toolbar1_Button11.ToolTipText = "dsdsd"
        '
        'ssCommand2
        '
        Me.ssCommand2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ssCommand2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ssCommand2.Image = CType(resources.GetObject("ssCommand2.Image"), System.Drawing.Image)
        Me.ssCommand2.Name = "ssCommand2"
        Me.ssCommand2.RightToLeftAutoMirrorImage = True
        Me.ssCommand2.Size = New System.Drawing.Size(23, 22)
        Me.ssCommand2.Text = "بعدی"
        '
        'label10
        '
        Me.label10.AccessibleName = "Position"
        Me.label10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.label10.AutoSize = False
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(50, 25)
        Me.label10.Text = "حركت روي" & ChrW(&H200C) & "اسناد"
        Me.label10.ToolTipText = "Current position"
        '
        'ssCommand1
        '
        Me.ssCommand1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ssCommand1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ssCommand1.Image = CType(resources.GetObject("ssCommand1.Image"), System.Drawing.Image)
        Me.ssCommand1.Name = "ssCommand1"
        Me.ssCommand1.RightToLeftAutoMirrorImage = True
        Me.ssCommand1.Size = New System.Drawing.Size(23, 22)
        Me.ssCommand1.Text = "Move previous"
        Me.ssCommand1.ToolTipText = "قبلی"
        '
        'cmdMoveFilter
        '
        Me.cmdMoveFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdMoveFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdMoveFilter.Image = CType(resources.GetObject("cmdMoveFilter.Image"), System.Drawing.Image)
        Me.cmdMoveFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMoveFilter.Name = "cmdMoveFilter"
        Me.cmdMoveFilter.Size = New System.Drawing.Size(23, 22)
        Me.cmdMoveFilter.Text = "ToolStripButton1"
        Me.cmdMoveFilter.ToolTipText = "فيلتر  براي مرور اسناد ثبت شده"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Remain)
        Me.Frame3.Controls.Add(Me.SumCredPrice)
        Me.Frame3.Controls.Add(Me.SumDebtPrice)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Enabled = False
        Me.Frame3.Font = New System.Drawing.Font("Andalus", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(3, 296)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(664, 31)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        '
        'Remain
        '
        Me.Remain.AcceptsReturn = True
        Me.Remain.BackColor = System.Drawing.Color.White
        Me.Remain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Remain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Remain.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Remain.ForeColor = System.Drawing.Color.Red
        Me.Remain.Location = New System.Drawing.Point(248, 5)
        Me.Remain.MaxLength = 0
        Me.Remain.Name = "Remain"
        Me.Remain.ReadOnly = True
        Me.Remain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Remain.Size = New System.Drawing.Size(99, 18)
        Me.Remain.TabIndex = 22
        Me.Remain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Red
        Me.SumCredPrice.Location = New System.Drawing.Point(20, 5)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.ReadOnly = True
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(101, 18)
        Me.SumCredPrice.TabIndex = 21
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Red
        Me.SumDebtPrice.Location = New System.Drawing.Point(120, 5)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.ReadOnly = True
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(94, 18)
        Me.SumDebtPrice.TabIndex = 20
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(352, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(35, 14)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = ": مانده "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(216, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(29, 14)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = ": جمع"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10000
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdNew)
        Me.Frame1.Controls.Add(Me.cmdSave)
        Me.Frame1.Controls.Add(Me.cmdExit)
        Me.Frame1.Font = New System.Drawing.Font("Andalus", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 329)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(140, 40)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.AccDesc)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(144, 328)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(524, 40)
        Me.Frame5.TabIndex = 23
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "   كل - معين - تفصيل   "
        '
        'AccDesc
        '
        Me.AccDesc.BackColor = System.Drawing.SystemColors.Control
        Me.AccDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.AccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AccDesc.Location = New System.Drawing.Point(8, 16)
        Me.AccDesc.Name = "AccDesc"
        Me.AccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AccDesc.Size = New System.Drawing.Size(508, 14)
        Me.AccDesc.TabIndex = 26
        Me.AccDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(0, 0)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 33
        '
        'fgList
        '
        Me.fgList.Cols = 16
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(8, 120)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(664, 173)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 34
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        '
        'txtWaitMsg
        '
        Me.txtWaitMsg.AcceptsReturn = True
        Me.txtWaitMsg.BackColor = System.Drawing.SystemColors.Window
        Me.txtWaitMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWaitMsg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWaitMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtWaitMsg.ForeColor = System.Drawing.Color.Red
        Me.txtWaitMsg.Location = New System.Drawing.Point(184, 112)
        Me.txtWaitMsg.MaxLength = 100
        Me.txtWaitMsg.Name = "txtWaitMsg"
        Me.txtWaitMsg.ReadOnly = True
        Me.txtWaitMsg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtWaitMsg.Size = New System.Drawing.Size(324, 21)
        Me.txtWaitMsg.TabIndex = 40
        Me.txtWaitMsg.Text = " اين حساب تفصيل براي اولين بار با اين حساب معين مرتبط ميگردد"
        Me.txtWaitMsg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWaitMsg.Visible = False
        '
        'crsDocAnalyz
        '
        Me.crsDocAnalyz.Enabled = True
        Me.crsDocAnalyz.Location = New System.Drawing.Point(563, 199)
        Me.crsDocAnalyz.Name = "crsDocAnalyz"
        Me.crsDocAnalyz.OcxState = CType(resources.GetObject("crsDocAnalyz.OcxState"), System.Windows.Forms.AxHost.State)
        Me.crsDocAnalyz.Size = New System.Drawing.Size(28, 28)
        Me.crsDocAnalyz.TabIndex = 34
        '
        'txtTemp
        '
        Me.txtTemp.AcceptsReturn = True
        Me.txtTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTemp.Location = New System.Drawing.Point(443, 207)
        Me.txtTemp.MaxLength = 0
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTemp.Size = New System.Drawing.Size(81, 20)
        Me.txtTemp.TabIndex = 35
        Me.txtTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTemp.Visible = False
        '
        'frmAccDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(675, 371)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTemp)
        Me.Controls.Add(Me.crsDocAnalyz)
        Me.Controls.Add(Me.txtWaitMsg)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Report1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(17, 80)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccDocuments"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "صدور سند"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.crsDocAnalyz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
