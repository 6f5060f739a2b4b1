Partial Friend Class frmCompanyLimit
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompanyLimit))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip
		Me.cmdPersonel = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdDel = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.detailClass = New System.Windows.Forms.ComboBox
		Me.CompanyCode = New System.Windows.Forms.TextBox
		Me.DetailAccDesc = New System.Windows.Forms.TextBox
		Me.detailGroupCode = New System.Windows.Forms.TextBox
		Me.detailGroupName = New System.Windows.Forms.TextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.EconomicCode = New System.Windows.Forms.TextBox
		Me.Address = New System.Windows.Forms.TextBox
		Me.FText6 = New System.Windows.Forms.ComboBox
		Me.FText5 = New System.Windows.Forms.ComboBox
		Me.FText4 = New System.Windows.Forms.ComboBox
		Me.FText3 = New System.Windows.Forms.ComboBox
		Me.FText2 = New System.Windows.Forms.ComboBox
		Me.FText1 = New System.Windows.Forms.ComboBox
		Me.ActArea = New System.Windows.Forms.ComboBox
		Me.BranchCode = New System.Windows.Forms.TextBox
		Me.OtherSpec = New System.Windows.Forms.TextBox
		Me.FText8 = New System.Windows.Forms.MaskedTextBox
		Me.Dsc2 = New System.Windows.Forms.TextBox
		Me.Dsc1 = New System.Windows.Forms.TextBox
		Me.Tel = New System.Windows.Forms.TextBox
		Me.Manager = New System.Windows.Forms.TextBox
		Me.Fax = New System.Windows.Forms.TextBox
		Me.FText7 = New System.Windows.Forms.TextBox
		Me.Dsc4 = New System.Windows.Forms.MaskedTextBox
		Me.Dsc3 = New System.Windows.Forms.MaskedTextBox
		Me.StrDate = New System.Windows.Forms.MaskedTextBox
		Me._lblDesc_18 = New System.Windows.Forms.Label
		Me._lblDesc_16 = New System.Windows.Forms.Label
		Me._lblDesc_15 = New System.Windows.Forms.Label
		Me._lblDesc_14 = New System.Windows.Forms.Label
		Me._lblDesc_4 = New System.Windows.Forms.Label
		Me._lblDesc_2 = New System.Windows.Forms.Label
		Me._lblDesc_0 = New System.Windows.Forms.Label
		Me._lblDesc_6 = New System.Windows.Forms.Label
		Me._lblDesc_8 = New System.Windows.Forms.Label
		Me._lblDesc_10 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me._lblDesc_1 = New System.Windows.Forms.Label
		Me._lblDesc_3 = New System.Windows.Forms.Label
		Me._lblDesc_5 = New System.Windows.Forms.Label
		Me._lblDesc_7 = New System.Windows.Forms.Label
		Me._lblDesc_9 = New System.Windows.Forms.Label
		Me._lblDesc_11 = New System.Windows.Forms.Label
		Me._lblDesc_13 = New System.Windows.Forms.Label
		Me._lblDesc_12 = New System.Windows.Forms.Label
		Me.lblDesc = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.lblDesc, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'cmdPersonel
		Me.cmdPersonel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPersonel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPersonel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPersonel.Image = CType(resources.GetObject("cmdPersonel.Image"), System.Drawing.Image)
		Me.cmdPersonel.Location = New System.Drawing.Point(304, 351)
		Me.cmdPersonel.Name = "cmdPersonel"
		Me.cmdPersonel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdPersonel.Size = New System.Drawing.Size(63, 31)
		Me.cmdPersonel.TabIndex = 27
		Me.ToolTip1.SetToolTip(Me.cmdPersonel, "پرسنل")
		Me.cmdPersonel.UseVisualStyleBackColor = False
		Me.cmdPersonel.Visible = False
		'cmdSave
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Enabled = False
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.Location = New System.Drawing.Point(235, 351)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(63, 31)
		Me.cmdSave.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت ")
		Me.cmdSave.UseVisualStyleBackColor = False
		'cmdDel
		Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
		Me.cmdDel.Location = New System.Drawing.Point(166, 351)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDel.Size = New System.Drawing.Size(63, 31)
		Me.cmdDel.TabIndex = 24
		Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
		Me.cmdDel.UseVisualStyleBackColor = False
		'cmdExit
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.Location = New System.Drawing.Point(28, 351)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(63, 31)
		Me.cmdExit.TabIndex = 26
		Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
		Me.cmdExit.UseVisualStyleBackColor = False
		'Command1
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
		Me.Command1.Location = New System.Drawing.Point(97, 351)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Command1.Size = New System.Drawing.Size(63, 31)
		Me.Command1.TabIndex = 25
		Me.ToolTip1.SetToolTip(Me.Command1, "اعتبار")
		Me.Command1.UseVisualStyleBackColor = False
		'Frame1
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.detailClass)
		Me.Frame1.Controls.Add(Me.CompanyCode)
		Me.Frame1.Controls.Add(Me.DetailAccDesc)
		Me.Frame1.Controls.Add(Me.detailGroupCode)
		Me.Frame1.Controls.Add(Me.detailGroupName)
		Me.Frame1.Controls.Add(Me.Label15)
		Me.Frame1.Controls.Add(Me.Label17)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(2, -2)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(637, 73)
		Me.Frame1.TabIndex = 28
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "اطلاعات تفصيل"
		'Label2
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(558, 43)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(73, 20)
		Me.Label2.TabIndex = 33
		Me.Label2.Text = "کدتفصیل:"
		'detailClass
		Me.detailClass.DisplayMember = "classDesc"
		Me.detailClass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.detailClass.FormattingEnabled = True
		Me.detailClass.Location = New System.Drawing.Point(342, 16)
		Me.detailClass.Name = "detailClass"
		Me.detailClass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.detailClass.Size = New System.Drawing.Size(207, 22)
		Me.detailClass.TabIndex = 0
		Me.detailClass.ValueMember = "classCode"
		'CompanyCode
		Me.CompanyCode.AcceptsReturn = True
		Me.CompanyCode.BackColor = System.Drawing.SystemColors.Window
		Me.CompanyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CompanyCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CompanyCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CompanyCode.ForeColor = System.Drawing.Color.Black
		Me.CompanyCode.Location = New System.Drawing.Point(342, 43)
		Me.CompanyCode.MaxLength = 8
		Me.CompanyCode.Name = "CompanyCode"
		Me.CompanyCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CompanyCode.Size = New System.Drawing.Size(207, 22)
		Me.CompanyCode.TabIndex = 2
		'DetailAccDesc
		Me.DetailAccDesc.AcceptsReturn = True
		Me.DetailAccDesc.BackColor = System.Drawing.Color.White
		Me.DetailAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailAccDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailAccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.DetailAccDesc.Location = New System.Drawing.Point(8, 43)
		Me.DetailAccDesc.MaxLength = 120
		Me.DetailAccDesc.Name = "DetailAccDesc"
		Me.DetailAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.DetailAccDesc.Size = New System.Drawing.Size(249, 22)
		Me.DetailAccDesc.TabIndex = 3
		Me.DetailAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'detailGroupCode
		Me.detailGroupCode.AcceptsReturn = True
		Me.detailGroupCode.BackColor = System.Drawing.SystemColors.Window
		Me.detailGroupCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.detailGroupCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.detailGroupCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.detailGroupCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.detailGroupCode.Location = New System.Drawing.Point(184, 16)
		Me.detailGroupCode.MaxLength = 0
		Me.detailGroupCode.Name = "detailGroupCode"
		Me.detailGroupCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.detailGroupCode.Size = New System.Drawing.Size(73, 22)
		Me.detailGroupCode.TabIndex = 1
		Me.detailGroupCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'detailGroupName
		Me.detailGroupName.AcceptsReturn = True
		Me.detailGroupName.BackColor = System.Drawing.SystemColors.Window
		Me.detailGroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.detailGroupName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.detailGroupName.Enabled = False
		Me.detailGroupName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.detailGroupName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.detailGroupName.Location = New System.Drawing.Point(8, 16)
		Me.detailGroupName.MaxLength = 0
		Me.detailGroupName.Name = "detailGroupName"
		Me.detailGroupName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.detailGroupName.Size = New System.Drawing.Size(177, 22)
		Me.detailGroupName.TabIndex = 29
		Me.detailGroupName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'Label15
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(260, 50)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label15.Size = New System.Drawing.Size(73, 13)
		Me.Label15.TabIndex = 32
		Me.Label15.Text = "شرح تفصيل:"
		'Label17
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(260, 21)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label17.Size = New System.Drawing.Size(31, 13)
		Me.Label17.TabIndex = 31
		Me.Label17.Text = "گروه:"
		'Label1
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(558, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(73, 17)
		Me.Label1.TabIndex = 30
		Me.Label1.Text = "طبقه:"
		'Frame2
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.EconomicCode)
		Me.Frame2.Controls.Add(Me.Address)
		Me.Frame2.Controls.Add(Me.FText6)
		Me.Frame2.Controls.Add(Me.FText5)
		Me.Frame2.Controls.Add(Me.FText4)
		Me.Frame2.Controls.Add(Me.FText3)
		Me.Frame2.Controls.Add(Me.FText2)
		Me.Frame2.Controls.Add(Me.FText1)
		Me.Frame2.Controls.Add(Me.ActArea)
		Me.Frame2.Controls.Add(Me.BranchCode)
		Me.Frame2.Controls.Add(Me.OtherSpec)
		Me.Frame2.Controls.Add(Me.FText8)
		Me.Frame2.Controls.Add(Me.Dsc2)
		Me.Frame2.Controls.Add(Me.Dsc1)
		Me.Frame2.Controls.Add(Me.Tel)
		Me.Frame2.Controls.Add(Me.Manager)
		Me.Frame2.Controls.Add(Me.Fax)
		Me.Frame2.Controls.Add(Me.FText7)
		Me.Frame2.Controls.Add(Me.Dsc4)
		Me.Frame2.Controls.Add(Me.Dsc3)
		Me.Frame2.Controls.Add(Me.StrDate)
		Me.Frame2.Controls.Add(Me._lblDesc_18)
		Me.Frame2.Controls.Add(Me._lblDesc_16)
		Me.Frame2.Controls.Add(Me._lblDesc_15)
		Me.Frame2.Controls.Add(Me._lblDesc_14)
		Me.Frame2.Controls.Add(Me._lblDesc_4)
		Me.Frame2.Controls.Add(Me._lblDesc_2)
		Me.Frame2.Controls.Add(Me._lblDesc_0)
		Me.Frame2.Controls.Add(Me._lblDesc_6)
		Me.Frame2.Controls.Add(Me._lblDesc_8)
		Me.Frame2.Controls.Add(Me._lblDesc_10)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Label11)
		Me.Frame2.Controls.Add(Me.Label12)
		Me.Frame2.Controls.Add(Me.Label13)
		Me.Frame2.Controls.Add(Me.Label19)
		Me.Frame2.Controls.Add(Me._lblDesc_1)
		Me.Frame2.Controls.Add(Me._lblDesc_3)
		Me.Frame2.Controls.Add(Me._lblDesc_5)
		Me.Frame2.Controls.Add(Me._lblDesc_7)
		Me.Frame2.Controls.Add(Me._lblDesc_9)
		Me.Frame2.Controls.Add(Me._lblDesc_11)
		Me.Frame2.Controls.Add(Me._lblDesc_13)
		Me.Frame2.Controls.Add(Me._lblDesc_12)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(2, 66)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(637, 281)
		Me.Frame2.TabIndex = 33
		Me.Frame2.TabStop = False
		'EconomicCode
		Me.EconomicCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.EconomicCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EconomicCode.Location = New System.Drawing.Point(312, 88)
		Me.EconomicCode.Name = "EconomicCode"
		Me.EconomicCode.Size = New System.Drawing.Size(205, 22)
		Me.EconomicCode.TabIndex = 60
		'Address
		Me.Address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Address.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Address.Location = New System.Drawing.Point(10, 16)
		Me.Address.Name = "Address"
		Me.Address.Size = New System.Drawing.Size(507, 22)
		Me.Address.TabIndex = 0
		'FText6
		Me.FText6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.FText6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.FText6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.FText6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText6.FormattingEnabled = True
		Me.FText6.Location = New System.Drawing.Point(8, 208)
		Me.FText6.Name = "FText6"
		Me.FText6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FText6.Size = New System.Drawing.Size(205, 22)
		Me.FText6.TabIndex = 16
		'FText5
		Me.FText5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.FText5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.FText5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.FText5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText5.FormattingEnabled = True
		Me.FText5.Location = New System.Drawing.Point(8, 184)
		Me.FText5.Name = "FText5"
		Me.FText5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FText5.Size = New System.Drawing.Size(205, 22)
		Me.FText5.TabIndex = 15
		'FText4
		Me.FText4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.FText4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.FText4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.FText4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText4.FormattingEnabled = True
		Me.FText4.Location = New System.Drawing.Point(8, 160)
		Me.FText4.Name = "FText4"
		Me.FText4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FText4.Size = New System.Drawing.Size(205, 22)
		Me.FText4.TabIndex = 14
		'FText3
		Me.FText3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.FText3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.FText3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.FText3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText3.FormattingEnabled = True
		Me.FText3.Location = New System.Drawing.Point(8, 136)
		Me.FText3.Name = "FText3"
		Me.FText3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FText3.Size = New System.Drawing.Size(205, 22)
		Me.FText3.TabIndex = 13
		'FText2
		Me.FText2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.FText2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.FText2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.FText2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText2.FormattingEnabled = True
		Me.FText2.Location = New System.Drawing.Point(8, 112)
		Me.FText2.Name = "FText2"
		Me.FText2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FText2.Size = New System.Drawing.Size(205, 22)
		Me.FText2.TabIndex = 12
		'FText1
		Me.FText1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.FText1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.FText1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.FText1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText1.FormattingEnabled = True
		Me.FText1.Location = New System.Drawing.Point(8, 88)
		Me.FText1.Name = "FText1"
		Me.FText1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.FText1.Size = New System.Drawing.Size(205, 22)
		Me.FText1.TabIndex = 11
		'ActArea
		Me.ActArea.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.ActArea.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.ActArea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ActArea.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.ActArea.FormattingEnabled = True
		Me.ActArea.Location = New System.Drawing.Point(8, 40)
		Me.ActArea.Name = "ActArea"
		Me.ActArea.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ActArea.Size = New System.Drawing.Size(509, 22)
		Me.ActArea.TabIndex = 1
		'BranchCode
		Me.BranchCode.AcceptsReturn = True
		Me.BranchCode.BackColor = System.Drawing.SystemColors.Window
		Me.BranchCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.BranchCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.BranchCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.BranchCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BranchCode.Location = New System.Drawing.Point(312, 256)
		Me.BranchCode.MaxLength = 12
		Me.BranchCode.Name = "BranchCode"
		Me.BranchCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BranchCode.Size = New System.Drawing.Size(205, 22)
		Me.BranchCode.TabIndex = 10
		Me.BranchCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'OtherSpec
		Me.OtherSpec.AcceptsReturn = True
		Me.OtherSpec.BackColor = System.Drawing.SystemColors.Window
		Me.OtherSpec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.OtherSpec.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.OtherSpec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.OtherSpec.ForeColor = System.Drawing.SystemColors.WindowText
		Me.OtherSpec.Location = New System.Drawing.Point(8, 65)
		Me.OtherSpec.MaxLength = 200
		Me.OtherSpec.Name = "OtherSpec"
		Me.OtherSpec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OtherSpec.Size = New System.Drawing.Size(509, 22)
		Me.OtherSpec.TabIndex = 2
		Me.OtherSpec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'FText8
		Me.FText8.AllowPromptAsInput = False
		Me.FText8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FText8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText8.Location = New System.Drawing.Point(116, 232)
		Me.FText8.Mask = "####/##/##"
		Me.FText8.Name = "FText8"
		Me.FText8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FText8.Size = New System.Drawing.Size(97, 22)
		Me.FText8.TabIndex = 17
		Me.FText8.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.FText8.ValidatingType = GetType(Date)
		'Dsc2
		Me.Dsc2.AcceptsReturn = True
		Me.Dsc2.BackColor = System.Drawing.SystemColors.Window
		Me.Dsc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Dsc2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Dsc2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Dsc2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Dsc2.Location = New System.Drawing.Point(312, 208)
		Me.Dsc2.MaxLength = 40
		Me.Dsc2.Name = "Dsc2"
		Me.Dsc2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Dsc2.Size = New System.Drawing.Size(205, 22)
		Me.Dsc2.TabIndex = 8
		Me.Dsc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Dsc1
		Me.Dsc1.AcceptsReturn = True
		Me.Dsc1.BackColor = System.Drawing.SystemColors.Window
		Me.Dsc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Dsc1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Dsc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Dsc1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Dsc1.Location = New System.Drawing.Point(312, 184)
		Me.Dsc1.MaxLength = 50
		Me.Dsc1.Name = "Dsc1"
		Me.Dsc1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Dsc1.Size = New System.Drawing.Size(205, 22)
		Me.Dsc1.TabIndex = 7
		Me.Dsc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Tel
		Me.Tel.AcceptsReturn = True
		Me.Tel.BackColor = System.Drawing.SystemColors.Window
		Me.Tel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Tel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Tel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tel.Location = New System.Drawing.Point(312, 136)
		Me.Tel.MaxLength = 50
		Me.Tel.Name = "Tel"
		Me.Tel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tel.Size = New System.Drawing.Size(205, 22)
		Me.Tel.TabIndex = 5
		Me.Tel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Manager
		Me.Manager.AcceptsReturn = True
		Me.Manager.BackColor = System.Drawing.SystemColors.Window
		Me.Manager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Manager.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Manager.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Manager.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Manager.Location = New System.Drawing.Point(312, 112)
		Me.Manager.MaxLength = 50
		Me.Manager.Name = "Manager"
		Me.Manager.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Manager.Size = New System.Drawing.Size(205, 22)
		Me.Manager.TabIndex = 4
		Me.Manager.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Fax
		Me.Fax.AcceptsReturn = True
		Me.Fax.BackColor = System.Drawing.SystemColors.Window
		Me.Fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Fax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Fax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Fax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Fax.Location = New System.Drawing.Point(312, 160)
		Me.Fax.MaxLength = 50
		Me.Fax.Name = "Fax"
		Me.Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Fax.Size = New System.Drawing.Size(205, 22)
		Me.Fax.TabIndex = 6
		Me.Fax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'FText7
		Me.FText7.AcceptsReturn = True
		Me.FText7.BackColor = System.Drawing.SystemColors.Window
		Me.FText7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FText7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FText7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FText7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FText7.Location = New System.Drawing.Point(312, 232)
		Me.FText7.MaxLength = 30
		Me.FText7.Name = "FText7"
		Me.FText7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FText7.Size = New System.Drawing.Size(205, 22)
		Me.FText7.TabIndex = 9
		'Dsc4
		Me.Dsc4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Dsc4.Location = New System.Drawing.Point(112, 288)
		Me.Dsc4.Mask = "######"
		Me.Dsc4.Name = "Dsc4"
		Me.Dsc4.Size = New System.Drawing.Size(57, 20)
		Me.Dsc4.TabIndex = 34
		Me.Dsc4.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.Dsc4.Visible = False
		'Dsc3
		Me.Dsc3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Dsc3.Location = New System.Drawing.Point(192, 296)
		Me.Dsc3.Mask = "#############"
		Me.Dsc3.Name = "Dsc3"
		Me.Dsc3.Size = New System.Drawing.Size(97, 20)
		Me.Dsc3.TabIndex = 35
		Me.Dsc3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.Dsc3.Visible = False
		'StrDate
		Me.StrDate.AllowPromptAsInput = False
		Me.StrDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.StrDate.Location = New System.Drawing.Point(16, 288)
		Me.StrDate.Mask = "####/##/##"
		Me.StrDate.Name = "StrDate"
		Me.StrDate.Size = New System.Drawing.Size(73, 20)
		Me.StrDate.TabIndex = 36
		Me.StrDate.Visible = False
		'_lblDesc_18
		Me._lblDesc_18.AutoSize = True
		Me._lblDesc_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_18, CType(18, Short))
		Me._lblDesc_18.Location = New System.Drawing.Point(520, 256)
		Me._lblDesc_18.Name = "_lblDesc_18"
		Me._lblDesc_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_18.Size = New System.Drawing.Size(70, 13)
		Me._lblDesc_18.TabIndex = 59
		Me._lblDesc_18.Tag = "FText7"
		Me._lblDesc_18.Text = ":كد شعبه222"
		'_lblDesc_16
		Me._lblDesc_16.AutoSize = True
		Me._lblDesc_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_16, CType(16, Short))
		Me._lblDesc_16.Location = New System.Drawing.Point(520, 64)
		Me._lblDesc_16.Name = "_lblDesc_16"
		Me._lblDesc_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_16.Size = New System.Drawing.Size(49, 13)
		Me._lblDesc_16.TabIndex = 58
		Me._lblDesc_16.Tag = "OtherSpec"
		Me._lblDesc_16.Text = ":نام لاتين"
		'_lblDesc_15
		Me._lblDesc_15.AutoSize = True
		Me._lblDesc_15.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_15, CType(15, Short))
		Me._lblDesc_15.Location = New System.Drawing.Point(520, 43)
		Me._lblDesc_15.Name = "_lblDesc_15"
		Me._lblDesc_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_15.Size = New System.Drawing.Size(72, 13)
		Me._lblDesc_15.TabIndex = 57
		Me._lblDesc_15.Tag = "ActArea"
		Me._lblDesc_15.Text = ": زمينه فعاليت"
		'_lblDesc_14
		Me._lblDesc_14.AutoSize = True
		Me._lblDesc_14.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_14, CType(14, Short))
		Me._lblDesc_14.Location = New System.Drawing.Point(520, 21)
		Me._lblDesc_14.Name = "_lblDesc_14"
		Me._lblDesc_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_14.Size = New System.Drawing.Size(39, 13)
		Me._lblDesc_14.TabIndex = 56
		Me._lblDesc_14.Tag = "Address"
		Me._lblDesc_14.Text = ": آدرس"
		'_lblDesc_4
		Me._lblDesc_4.AutoSize = True
		Me._lblDesc_4.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_4, CType(4, Short))
		Me._lblDesc_4.Location = New System.Drawing.Point(520, 136)
		Me._lblDesc_4.Name = "_lblDesc_4"
		Me._lblDesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_4.Size = New System.Drawing.Size(35, 13)
		Me._lblDesc_4.TabIndex = 55
		Me._lblDesc_4.Tag = "Tel"
		Me._lblDesc_4.Text = ": تلفن"
		'_lblDesc_2
		Me._lblDesc_2.AutoSize = True
		Me._lblDesc_2.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_2, CType(2, Short))
		Me._lblDesc_2.Location = New System.Drawing.Point(520, 112)
		Me._lblDesc_2.Name = "_lblDesc_2"
		Me._lblDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_2.Size = New System.Drawing.Size(61, 13)
		Me._lblDesc_2.TabIndex = 54
		Me._lblDesc_2.Tag = "Manager"
		Me._lblDesc_2.Text = ": مدير عامل"
		'_lblDesc_0
		Me._lblDesc_0.AutoSize = True
		Me._lblDesc_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_0, CType(0, Short))
		Me._lblDesc_0.Location = New System.Drawing.Point(520, 88)
		Me._lblDesc_0.Name = "_lblDesc_0"
		Me._lblDesc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_0.Size = New System.Drawing.Size(67, 13)
		Me._lblDesc_0.TabIndex = 53
		Me._lblDesc_0.Tag = "EconomicCode"
		Me._lblDesc_0.Text = ":كد اقتصادي "
		'_lblDesc_6
		Me._lblDesc_6.AutoSize = True
		Me._lblDesc_6.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_6, CType(6, Short))
		Me._lblDesc_6.Location = New System.Drawing.Point(520, 160)
		Me._lblDesc_6.Name = "_lblDesc_6"
		Me._lblDesc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_6.Size = New System.Drawing.Size(41, 13)
		Me._lblDesc_6.TabIndex = 52
		Me._lblDesc_6.Tag = "Fax"
		Me._lblDesc_6.Text = ": فاكس"
		'_lblDesc_8
		Me._lblDesc_8.AutoSize = True
		Me._lblDesc_8.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_8, CType(8, Short))
		Me._lblDesc_8.Location = New System.Drawing.Point(520, 184)
		Me._lblDesc_8.Name = "_lblDesc_8"
		Me._lblDesc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_8.Size = New System.Drawing.Size(42, 13)
		Me._lblDesc_8.TabIndex = 51
		Me._lblDesc_8.Tag = "Dsc1"
		Me._lblDesc_8.Text = ":نماينده"
		'_lblDesc_10
		Me._lblDesc_10.AutoSize = True
		Me._lblDesc_10.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_10, CType(10, Short))
		Me._lblDesc_10.Location = New System.Drawing.Point(520, 208)
		Me._lblDesc_10.Name = "_lblDesc_10"
		Me._lblDesc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_10.Size = New System.Drawing.Size(40, 13)
		Me._lblDesc_10.TabIndex = 50
		Me._lblDesc_10.Tag = "Dsc2"
		Me._lblDesc_10.Text = ": کشور"
		'Label8
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(176, 296)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label8.Size = New System.Drawing.Size(42, 14)
		Me.Label8.TabIndex = 49
		Me.Label8.Text = "مدت  :"
		Me.Label8.Visible = False
		'Label11
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(272, 288)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label11.Size = New System.Drawing.Size(57, 17)
		Me.Label11.TabIndex = 48
		Me.Label11.Text = "اعتبار :"
		Me.Label11.Visible = False
		'Label12
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(216, 296)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label12.Size = New System.Drawing.Size(25, 17)
		Me.Label12.TabIndex = 47
		Me.Label12.Text = "ريال"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label12.Visible = False
		'Label13
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(104, 296)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label13.Size = New System.Drawing.Size(20, 14)
		Me.Label13.TabIndex = 46
		Me.Label13.Text = "روز"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label13.Visible = False
		'Label19
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(48, 280)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label19.Size = New System.Drawing.Size(37, 17)
		Me.Label19.TabIndex = 45
		Me.Label19.Text = "تاريخ"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label19.Visible = False
		'_lblDesc_1
		Me._lblDesc_1.AutoSize = True
		Me._lblDesc_1.BackColor = System.Drawing.Color.Transparent
		Me._lblDesc_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_1, CType(1, Short))
		Me._lblDesc_1.Location = New System.Drawing.Point(216, 88)
		Me._lblDesc_1.Name = "_lblDesc_1"
		Me._lblDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_1.Size = New System.Drawing.Size(35, 13)
		Me._lblDesc_1.TabIndex = 44
		Me._lblDesc_1.Tag = "FText1"
		Me._lblDesc_1.Text = "EMail:"
		'_lblDesc_3
		Me._lblDesc_3.AutoSize = True
		Me._lblDesc_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_3, CType(3, Short))
		Me._lblDesc_3.Location = New System.Drawing.Point(216, 112)
		Me._lblDesc_3.Name = "_lblDesc_3"
		Me._lblDesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_3.Size = New System.Drawing.Size(46, 13)
		Me._lblDesc_3.TabIndex = 43
		Me._lblDesc_3.Tag = "FText2"
		Me._lblDesc_3.Text = "Spec10:"
		'_lblDesc_5
		Me._lblDesc_5.AutoSize = True
		Me._lblDesc_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_5, CType(5, Short))
		Me._lblDesc_5.Location = New System.Drawing.Point(216, 136)
		Me._lblDesc_5.Name = "_lblDesc_5"
		Me._lblDesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_5.Size = New System.Drawing.Size(46, 13)
		Me._lblDesc_5.TabIndex = 42
		Me._lblDesc_5.Tag = "FText3"
		Me._lblDesc_5.Text = "Spec11:"
		'_lblDesc_7
		Me._lblDesc_7.AutoSize = True
		Me._lblDesc_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_7, CType(7, Short))
		Me._lblDesc_7.Location = New System.Drawing.Point(216, 160)
		Me._lblDesc_7.Name = "_lblDesc_7"
		Me._lblDesc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_7.Size = New System.Drawing.Size(46, 13)
		Me._lblDesc_7.TabIndex = 41
		Me._lblDesc_7.Tag = "FText4"
		Me._lblDesc_7.Text = "Spec12:"
		'_lblDesc_9
		Me._lblDesc_9.AutoSize = True
		Me._lblDesc_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_9, CType(9, Short))
		Me._lblDesc_9.Location = New System.Drawing.Point(216, 184)
		Me._lblDesc_9.Name = "_lblDesc_9"
		Me._lblDesc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_9.Size = New System.Drawing.Size(46, 13)
		Me._lblDesc_9.TabIndex = 40
		Me._lblDesc_9.Tag = "FText5"
		Me._lblDesc_9.Text = "Spec13:"
		'_lblDesc_11
		Me._lblDesc_11.AutoSize = True
		Me._lblDesc_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_11, CType(11, Short))
		Me._lblDesc_11.Location = New System.Drawing.Point(216, 208)
		Me._lblDesc_11.Name = "_lblDesc_11"
		Me._lblDesc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_11.Size = New System.Drawing.Size(46, 13)
		Me._lblDesc_11.TabIndex = 39
		Me._lblDesc_11.Tag = "FText6"
		Me._lblDesc_11.Text = "Spec14:"
		'_lblDesc_13
		Me._lblDesc_13.AutoSize = True
		Me._lblDesc_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_13, CType(13, Short))
		Me._lblDesc_13.Location = New System.Drawing.Point(216, 232)
		Me._lblDesc_13.Name = "_lblDesc_13"
		Me._lblDesc_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_13.Size = New System.Drawing.Size(32, 13)
		Me._lblDesc_13.TabIndex = 38
		Me._lblDesc_13.Tag = "FText8"
		Me._lblDesc_13.Text = ":تاريخ"
		'_lblDesc_12
		Me._lblDesc_12.AutoSize = True
		Me._lblDesc_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblDesc_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDesc_12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._lblDesc_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDesc.SetIndex(Me._lblDesc_12, CType(12, Short))
		Me._lblDesc_12.Location = New System.Drawing.Point(520, 232)
		Me._lblDesc_12.Name = "_lblDesc_12"
		Me._lblDesc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDesc_12.Size = New System.Drawing.Size(29, 13)
		Me._lblDesc_12.TabIndex = 37
		Me._lblDesc_12.Tag = "FText7"
		Me._lblDesc_12.Text = ":عدد"
		'frmCompanyLimit
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(648, 397)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdPersonel)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(102, 141)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCompanyLimit"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "اطلاعات تكميلي مشتریان شعب"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		CType(Me.lblDesc, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
