Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheq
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
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents CheqNo As System.Windows.Forms.TextBox
	Public WithEvents BankName As System.Windows.Forms.TextBox
	Public WithEvents Account As System.Windows.Forms.TextBox
	Public WithEvents StrCheqDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents lblAccount As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents DetailCode2 As System.Windows.Forms.TextBox
	Public WithEvents DetailDesc2 As System.Windows.Forms.TextBox
	Public WithEvents DetailCode1 As System.Windows.Forms.TextBox
	Public WithEvents Description As System.Windows.Forms.TextBox
	Public WithEvents Price As System.Windows.Forms.TextBox
	Public WithEvents DetailDesc1 As System.Windows.Forms.TextBox
	Public WithEvents ReceiveNo As System.Windows.Forms.TextBox
	Public WithEvents ReceiveDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents lblDetail1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblBackNo As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lblbank As System.Windows.Forms.Label
	'Note: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdExit = New System.Windows.Forms.Button
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.CheqNo = New System.Windows.Forms.TextBox
		Me.BankName = New System.Windows.Forms.TextBox
		Me.Account = New System.Windows.Forms.TextBox
		Me.StrCheqDate = New System.Windows.Forms.MaskedTextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.lblAccount = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.DetailCode2 = New System.Windows.Forms.TextBox
		Me.DetailDesc2 = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.DetailCode1 = New System.Windows.Forms.TextBox
		Me.Description = New System.Windows.Forms.TextBox
		Me.Price = New System.Windows.Forms.TextBox
		Me.DetailDesc1 = New System.Windows.Forms.TextBox
		Me.ReceiveNo = New System.Windows.Forms.TextBox
		Me.ReceiveDate = New System.Windows.Forms.MaskedTextBox
		Me.lblDetail1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblBackNo = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblbank = New System.Windows.Forms.Label
		Me.dtc1Source = New System.Windows.Forms.BindingSource(Me.components)
		Me.Frame3.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.dtc1Source, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(8, 144)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(97, 25)
		Me.cmdExit.TabIndex = 24
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.CheqNo)
		Me.Frame3.Controls.Add(Me.BankName)
		Me.Frame3.Controls.Add(Me.Account)
		Me.Frame3.Controls.Add(Me.StrCheqDate)
		Me.Frame3.Controls.Add(Me.Label8)
		Me.Frame3.Controls.Add(Me.lblAccount)
		Me.Frame3.Controls.Add(Me.Label11)
		Me.Frame3.Controls.Add(Me.Label12)
		Me.Frame3.Enabled = False
		Me.Frame3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(0, 0)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame3.Size = New System.Drawing.Size(409, 65)
		Me.Frame3.TabIndex = 3
		Me.Frame3.TabStop = False
		Me.Frame3.Text = " مشخصات چك "
		'
		'CheqNo
		'
		Me.CheqNo.AcceptsReturn = True
		Me.CheqNo.BackColor = System.Drawing.SystemColors.Window
		Me.CheqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CheqNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.CheqNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CheqNo.Location = New System.Drawing.Point(264, 16)
		Me.CheqNo.MaxLength = 10
		Me.CheqNo.Name = "CheqNo"
		Me.CheqNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheqNo.Size = New System.Drawing.Size(72, 19)
		Me.CheqNo.TabIndex = 18
		Me.CheqNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'BankName
		'
		Me.BankName.AcceptsReturn = True
		Me.BankName.BackColor = System.Drawing.SystemColors.Window
		Me.BankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.BankName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.BankName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.BankName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BankName.Location = New System.Drawing.Point(128, 40)
		Me.BankName.MaxLength = 50
		Me.BankName.Name = "BankName"
		Me.BankName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BankName.Size = New System.Drawing.Size(208, 19)
		Me.BankName.TabIndex = 17
		Me.BankName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Account
		'
		Me.Account.AcceptsReturn = True
		Me.Account.BackColor = System.Drawing.SystemColors.Window
		Me.Account.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Account.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Account.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Account.Location = New System.Drawing.Point(8, 40)
		Me.Account.MaxLength = 10
		Me.Account.Name = "Account"
		Me.Account.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Account.Size = New System.Drawing.Size(72, 19)
		Me.Account.TabIndex = 16
		Me.Account.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'StrCheqDate
		'
		Me.StrCheqDate.AllowPromptAsInput = False
		Me.StrCheqDate.Location = New System.Drawing.Point(8, 16)
		Me.StrCheqDate.Mask = "####/##/##"
		Me.StrCheqDate.Name = "StrCheqDate"
		Me.StrCheqDate.Size = New System.Drawing.Size(73, 22)
		Me.StrCheqDate.TabIndex = 19
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(344, 40)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(33, 17)
		Me.Label8.TabIndex = 23
		Me.Label8.Text = ": بانك"
		'
		'lblAccount
		'
		Me.lblAccount.BackColor = System.Drawing.SystemColors.Control
		Me.lblAccount.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblAccount.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAccount.Location = New System.Drawing.Point(88, 40)
		Me.lblAccount.Name = "lblAccount"
		Me.lblAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAccount.Size = New System.Drawing.Size(41, 17)
		Me.lblAccount.TabIndex = 22
		Me.lblAccount.Text = ": جاري"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(344, 16)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(57, 17)
		Me.Label11.TabIndex = 21
		Me.Label11.Text = ": شماره چك"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(88, 16)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(57, 17)
		Me.Label12.TabIndex = 20
		Me.Label12.Text = ": تاريخ چك"
		'
		'DetailCode2
		'
		Me.DetailCode2.AcceptsReturn = True
		Me.DetailCode2.BackColor = System.Drawing.SystemColors.Window
		Me.DetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailCode2.Enabled = False
		Me.DetailCode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DetailCode2.Location = New System.Drawing.Point(248, 184)
		Me.DetailCode2.MaxLength = 6
		Me.DetailCode2.Name = "DetailCode2"
		Me.DetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailCode2.Size = New System.Drawing.Size(48, 19)
		Me.DetailCode2.TabIndex = 2
		'
		'DetailDesc2
		'
		Me.DetailDesc2.AcceptsReturn = True
		Me.DetailDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.DetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailDesc2.Enabled = False
		Me.DetailDesc2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailDesc2.ForeColor = System.Drawing.Color.Black
		Me.DetailDesc2.Location = New System.Drawing.Point(56, 184)
		Me.DetailDesc2.MaxLength = 0
		Me.DetailDesc2.Name = "DetailDesc2"
		Me.DetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailDesc2.Size = New System.Drawing.Size(183, 17)
		Me.DetailDesc2.TabIndex = 1
		Me.DetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.DetailCode1)
		Me.Frame1.Controls.Add(Me.Description)
		Me.Frame1.Controls.Add(Me.Price)
		Me.Frame1.Controls.Add(Me.DetailDesc1)
		Me.Frame1.Controls.Add(Me.ReceiveNo)
		Me.Frame1.Controls.Add(Me.ReceiveDate)
		Me.Frame1.Controls.Add(Me.lblDetail1)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.lblBackNo)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Enabled = False
		Me.Frame1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 64)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(409, 113)
		Me.Frame1.TabIndex = 4
		Me.Frame1.TabStop = False
		Me.Frame1.Text = " مشخصات رسيد "
		'
		'DetailCode1
		'
		Me.DetailCode1.AcceptsReturn = True
		Me.DetailCode1.BackColor = System.Drawing.SystemColors.Window
		Me.DetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailCode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DetailCode1.Location = New System.Drawing.Point(280, 64)
		Me.DetailCode1.MaxLength = 6
		Me.DetailCode1.Name = "DetailCode1"
		Me.DetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailCode1.Size = New System.Drawing.Size(48, 19)
		Me.DetailCode1.TabIndex = 15
		Me.DetailCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Description
		'
		Me.Description.AcceptsReturn = True
		Me.Description.BackColor = System.Drawing.SystemColors.Window
		Me.Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Description.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Description.Location = New System.Drawing.Point(40, 40)
		Me.Description.MaxLength = 50
		Me.Description.Name = "Description"
		Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Description.Size = New System.Drawing.Size(288, 19)
		Me.Description.TabIndex = 8
		Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Price
		'
		Me.Price.AcceptsReturn = True
		Me.Price.BackColor = System.Drawing.SystemColors.Window
		Me.Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Price.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Price.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Price.Location = New System.Drawing.Point(208, 88)
		Me.Price.MaxLength = 15
		Me.Price.Name = "Price"
		Me.Price.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Price.Size = New System.Drawing.Size(120, 19)
		Me.Price.TabIndex = 7
		Me.Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DetailDesc1
		'
		Me.DetailDesc1.AcceptsReturn = True
		Me.DetailDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.DetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.DetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailDesc1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailDesc1.ForeColor = System.Drawing.Color.Black
		Me.DetailDesc1.Location = New System.Drawing.Point(96, 64)
		Me.DetailDesc1.MaxLength = 0
		Me.DetailDesc1.Name = "DetailDesc1"
		Me.DetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailDesc1.Size = New System.Drawing.Size(175, 17)
		Me.DetailDesc1.TabIndex = 6
		Me.DetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ReceiveNo
		'
		Me.ReceiveNo.AcceptsReturn = True
		Me.ReceiveNo.BackColor = System.Drawing.SystemColors.Window
		Me.ReceiveNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ReceiveNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ReceiveNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ReceiveNo.Location = New System.Drawing.Point(280, 16)
		Me.ReceiveNo.MaxLength = 5
		Me.ReceiveNo.Name = "ReceiveNo"
		Me.ReceiveNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReceiveNo.Size = New System.Drawing.Size(48, 19)
		Me.ReceiveNo.TabIndex = 5
		Me.ReceiveNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ReceiveDate
		'
		Me.ReceiveDate.AllowPromptAsInput = False
		Me.ReceiveDate.Location = New System.Drawing.Point(8, 16)
		Me.ReceiveDate.Mask = "####/##/##"
		Me.ReceiveDate.Name = "ReceiveDate"
		Me.ReceiveDate.Size = New System.Drawing.Size(73, 22)
		Me.ReceiveDate.TabIndex = 9
		'
		'lblDetail1
		'
		Me.lblDetail1.BackColor = System.Drawing.SystemColors.Control
		Me.lblDetail1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDetail1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblDetail1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDetail1.Location = New System.Drawing.Point(336, 64)
		Me.lblDetail1.Name = "lblDetail1"
		Me.lblDetail1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDetail1.Size = New System.Drawing.Size(65, 17)
		Me.lblDetail1.TabIndex = 14
		Me.lblDetail1.Text = ": پرداخت كننده"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(88, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(41, 17)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = ": تاريخ"
		'
		'lblBackNo
		'
		Me.lblBackNo.BackColor = System.Drawing.SystemColors.Control
		Me.lblBackNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBackNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblBackNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBackNo.Location = New System.Drawing.Point(336, 16)
		Me.lblBackNo.Name = "lblBackNo"
		Me.lblBackNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBackNo.Size = New System.Drawing.Size(65, 17)
		Me.lblBackNo.TabIndex = 12
		Me.lblBackNo.Text = ": شماره"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(336, 40)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(57, 17)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = ": توضيحات"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(336, 88)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(33, 17)
		Me.Label4.TabIndex = 10
		Me.Label4.Text = ": مبلغ"
		'
		'lblbank
		'
		Me.lblbank.BackColor = System.Drawing.SystemColors.Control
		Me.lblbank.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblbank.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblbank.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblbank.Location = New System.Drawing.Point(304, 184)
		Me.lblbank.Name = "lblbank"
		Me.lblbank.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblbank.Size = New System.Drawing.Size(97, 17)
		Me.lblbank.TabIndex = 0
		Me.lblbank.Text = ": بانك محل واگذاري"
		'
		'frmCheq
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(409, 207)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.DetailCode2)
		Me.Controls.Add(Me.DetailDesc2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.lblbank)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCheq"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = " مشخصات برگ دريافت"
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.dtc1Source, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents dtc1Source As System.Windows.Forms.BindingSource
#End Region 
End Class
End Namespace
