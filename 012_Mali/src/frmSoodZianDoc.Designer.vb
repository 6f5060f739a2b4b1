<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoodZianDoc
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
	Public WithEvents cmdSaveDocNo As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents AstAccCode As System.Windows.Forms.TextBox
	Public WithEvents EYear As System.Windows.Forms.TextBox
	Public WithEvents EDocNo As System.Windows.Forms.TextBox
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents AstAccDesc As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSaveDocNo = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtFinancYear = New System.Windows.Forms.TextBox
		Me.AstAccCode = New System.Windows.Forms.TextBox
		Me.EYear = New System.Windows.Forms.TextBox
		Me.EDocNo = New System.Windows.Forms.TextBox
		Me.EDocDate = New System.Windows.Forms.MaskedTextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.AstAccDesc = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.cmdSaveDocNo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveDocNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdSaveDocNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveDocNo.Location = New System.Drawing.Point(120, 88)
		Me.cmdSaveDocNo.Name = "cmdSaveDocNo"
		Me.cmdSaveDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdSaveDocNo.Size = New System.Drawing.Size(97, 25)
		Me.cmdSaveDocNo.TabIndex = 12
		Me.cmdSaveDocNo.Text = "ثبت شماره اسناد"
		Me.cmdSaveDocNo.UseVisualStyleBackColor = False
		Me.cmdSaveDocNo.Visible = False
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(8, 88)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Command1.Size = New System.Drawing.Size(97, 25)
		Me.Command1.TabIndex = 5
		Me.Command1.Text = "خروج"
		Me.Command1.UseVisualStyleBackColor = False
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(232, 88)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdSave.Size = New System.Drawing.Size(97, 25)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "صدور"
		Me.cmdSave.UseVisualStyleBackColor = False
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(txtFinancYear)
		Me.Frame1.Controls.Add(AstAccCode)
		Me.Frame1.Controls.Add(EYear)
		Me.Frame1.Controls.Add(EDocNo)
		Me.Frame1.Controls.Add(EDocDate)
		Me.Frame1.Controls.Add(Label3)
		Me.Frame1.Controls.Add(Label1)
		Me.Frame1.Controls.Add(Label2)
		Me.Frame1.Controls.Add(Label4)
		Me.Frame1.Controls.Add(AstAccDesc)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(337, 81)
		Me.Frame1.TabIndex = 6
		Me.Frame1.TabStop = False
		Me.txtFinancYear.AcceptsReturn = True
		Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
		Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinancYear.Location = New System.Drawing.Point(216, 16)
		Me.txtFinancYear.MaxLength = 0
		Me.txtFinancYear.Name = "txtFinancYear"
		Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtFinancYear.Size = New System.Drawing.Size(57, 21)
		Me.txtFinancYear.TabIndex = 0
		Me.txtFinancYear.TabStop = False
		Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.AstAccCode.AcceptsReturn = True
		Me.AstAccCode.BackColor = System.Drawing.SystemColors.Window
		Me.AstAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AstAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AstAccCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AstAccCode.Location = New System.Drawing.Point(216, 40)
		Me.AstAccCode.MaxLength = 0
		Me.AstAccCode.Name = "AstAccCode"
		Me.AstAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.AstAccCode.Size = New System.Drawing.Size(57, 21)
		Me.AstAccCode.TabIndex = 2
		Me.AstAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EYear.AcceptsReturn = True
		Me.EYear.BackColor = System.Drawing.SystemColors.Window
		Me.EYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EYear.Enabled = False
		Me.EYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.EYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EYear.Location = New System.Drawing.Point(8, 40)
		Me.EYear.MaxLength = 0
		Me.EYear.Name = "EYear"
		Me.EYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.EYear.Size = New System.Drawing.Size(33, 21)
		Me.EYear.TabIndex = 7
		Me.EYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EDocNo.AcceptsReturn = True
		Me.EDocNo.BackColor = System.Drawing.SystemColors.Window
		Me.EDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.EDocNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EDocNo.Location = New System.Drawing.Point(40, 40)
		Me.EDocNo.MaxLength = 0
		Me.EDocNo.Name = "EDocNo"
		Me.EDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.EDocNo.Size = New System.Drawing.Size(49, 21)
		Me.EDocNo.TabIndex = 3
		Me.EDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EDocDate.AllowPromptAsInput = False
		Me.EDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.EDocDate.Location = New System.Drawing.Point(8, 16)
		Me.EDocDate.Mask = "####/##/##"
		Me.EDocDate.Name = "EDocDate"
		Me.EDocDate.Size = New System.Drawing.Size(79, 21)
		Me.EDocDate.TabIndex = 1
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(280, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(58, 13)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "سال مالي:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(277, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(41, 13)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "معين  :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(96, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(111, 13)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "تاريخ سند سود و زيان :"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(96, 40)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(61, 13)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "شماره سند"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AstAccDesc.BackColor = System.Drawing.SystemColors.Control
		Me.AstAccDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.AstAccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.AstAccDesc.Location = New System.Drawing.Point(144, 56)
		Me.AstAccDesc.Name = "AstAccDesc"
		Me.AstAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.AstAccDesc.Size = New System.Drawing.Size(129, 17)
		Me.AstAccDesc.TabIndex = 8
		Me.AstAccDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(343, 124)
		Me.Controls.Add(cmdSaveDocNo)
		Me.Controls.Add(Command1)
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSoodZianDoc"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "سند سود و زيان انباشته"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
