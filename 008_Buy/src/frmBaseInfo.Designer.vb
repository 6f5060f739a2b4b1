<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseInfo
	Inherits DevExpress.XtraEditors.XtraForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents BaseCode As System.Windows.Forms.TextBox
	Public WithEvents BaseDesc As System.Windows.Forms.TextBox
	Public WithEvents SSPanel1 As System.Windows.Forms.PictureBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBaseInfo))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.BaseCode = New System.Windows.Forms.TextBox
		Me.BaseDesc = New System.Windows.Forms.TextBox
		Me.SSPanel1 = New System.Windows.Forms.PictureBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = " "
		Me.ClientSize = New System.Drawing.Size(304, 122)
		Me.Location = New System.Drawing.Point(170, 208)
		Me.ControlBox = False
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.MinimizeBox = False
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmBaseInfo"
		Me.BaseCode.AutoSize = False
		Me.BaseCode.Font = New System.Drawing.Font("Tahoma", CType(9, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.BaseCode.Size = New System.Drawing.Size(64, 19)
		Me.BaseCode.Location = New System.Drawing.Point(192, 16)
		Me.BaseCode.MaxLength = 6
		Me.BaseCode.TabIndex = 0
		Me.BaseCode.AcceptsReturn = True
		Me.BaseCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.BaseCode.BackColor = System.Drawing.SystemColors.Window
		Me.BaseCode.CausesValidation = True
		Me.BaseCode.Enabled = True
		Me.BaseCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BaseCode.HideSelection = True
		Me.BaseCode.ReadOnly = False
		Me.BaseCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.BaseCode.MultiLine = False
		Me.BaseCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BaseCode.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.BaseCode.TabStop = True
		Me.BaseCode.Visible = True
		Me.BaseCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.BaseCode.Name = "BaseCode"
		Me.BaseDesc.AutoSize = False
		Me.BaseDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.BaseDesc.Font = New System.Drawing.Font("Tahoma", CType(9, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.BaseDesc.Size = New System.Drawing.Size(250, 24)
		Me.BaseDesc.Location = New System.Drawing.Point(8, 48)
		Me.BaseDesc.MaxLength = 100
		Me.BaseDesc.TabIndex = 1
		Me.BaseDesc.AcceptsReturn = True
		Me.BaseDesc.BackColor = System.Drawing.SystemColors.Window
		Me.BaseDesc.CausesValidation = True
		Me.BaseDesc.Enabled = True
		Me.BaseDesc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BaseDesc.HideSelection = True
		Me.BaseDesc.ReadOnly = False
		Me.BaseDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.BaseDesc.MultiLine = False
		Me.BaseDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BaseDesc.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.BaseDesc.TabStop = True
		Me.BaseDesc.Visible = True
		Me.BaseDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.BaseDesc.Name = "BaseDesc"
		Me.SSPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.SSPanel1.Size = New System.Drawing.Size(306, 2)
		Me.SSPanel1.Location = New System.Drawing.Point(0, 80)
		Me.SSPanel1.TabIndex = 4
		Me.SSPanel1.Dock = System.Windows.Forms.DockStyle.None
		Me.SSPanel1.CausesValidation = True
		Me.SSPanel1.Enabled = True
		Me.SSPanel1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSPanel1.Cursor = System.Windows.Forms.Cursors.Default
		Me.SSPanel1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSPanel1.TabStop = True
		Me.SSPanel1.Visible = True
		Me.SSPanel1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.SSPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.SSPanel1.Name = "SSPanel1"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "انصراف"
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", CType(9.75!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdCancel.Size = New System.Drawing.Size(89, 33)
		Me.cmdCancel.Location = New System.Drawing.Point(24, 88)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOk.Text = "تاييد"
		Me.cmdOk.Font = New System.Drawing.Font("Tahoma", CType(9.75!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdOk.Size = New System.Drawing.Size(89, 33)
		Me.cmdOk.Location = New System.Drawing.Point(192, 88)
		Me.cmdOk.TabIndex = 2
		Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOk.CausesValidation = True
		Me.cmdOk.Enabled = True
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.TabStop = True
		Me.cmdOk.Name = "cmdOk"
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Text = ": شرح"
		Me.Label2.Font = New System.Drawing.Font("Tahoma", CType(9.75!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.Size = New System.Drawing.Size(35, 16)
		Me.Label2.Location = New System.Drawing.Point(264, 48)
		Me.Label2.TabIndex = 6
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = True
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Text = ":   كد"
		Me.Label1.Font = New System.Drawing.Font("Tahoma", CType(9.75!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.Size = New System.Drawing.Size(30, 16)
		Me.Label1.Location = New System.Drawing.Point(264, 16)
		Me.Label1.TabIndex = 5
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = True
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Controls.Add(BaseCode)
		Me.Controls.Add(BaseDesc)
		Me.Controls.Add(SSPanel1)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOk)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
