<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodGrpEdit2
	Inherits DevExpress.XtraEditors.XtraForm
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
	Public WithEvents txtParent As System.Windows.Forms.TextBox
	Public WithEvents GCode As System.Windows.Forms.TextBox
	Public WithEvents GName As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGoodGrpEdit2))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtParent = New System.Windows.Forms.TextBox
		Me.GCode = New System.Windows.Forms.TextBox
		Me.GName = New System.Windows.Forms.TextBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = " اطلاعات گروها"
		Me.ClientSize = New System.Drawing.Size(397, 113)
		Me.Location = New System.Drawing.Point(170, 208)
		Me.ControlBox = False
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmGoodGrpEdit2"
		Me.txtParent.AutoSize = False
		Me.txtParent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtParent.BackColor = System.Drawing.SystemColors.Menu
		Me.txtParent.Enabled = False
		Me.txtParent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtParent.Size = New System.Drawing.Size(326, 19)
		Me.txtParent.Location = New System.Drawing.Point(6, 51)
		Me.txtParent.MaxLength = 100
		Me.txtParent.TabIndex = 2
		Me.txtParent.AcceptsReturn = True
		Me.txtParent.CausesValidation = True
		Me.txtParent.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtParent.HideSelection = True
		Me.txtParent.ReadOnly = False
		Me.txtParent.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtParent.MultiLine = False
		Me.txtParent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtParent.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtParent.TabStop = True
		Me.txtParent.Visible = True
		Me.txtParent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtParent.Name = "txtParent"
		Me.GCode.AutoSize = False
		Me.GCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.GCode.Size = New System.Drawing.Size(68, 19)
		Me.GCode.Location = New System.Drawing.Point(263, 6)
		Me.GCode.MaxLength = 10
		Me.GCode.TabIndex = 0
		Me.GCode.AcceptsReturn = True
		Me.GCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.GCode.BackColor = System.Drawing.SystemColors.Window
		Me.GCode.CausesValidation = True
		Me.GCode.Enabled = True
		Me.GCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GCode.HideSelection = True
		Me.GCode.ReadOnly = False
		Me.GCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.GCode.MultiLine = False
		Me.GCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GCode.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.GCode.TabStop = True
		Me.GCode.Visible = True
		Me.GCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.GCode.Name = "GCode"
		Me.GName.AutoSize = False
		Me.GName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.GName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.GName.Size = New System.Drawing.Size(326, 19)
		Me.GName.Location = New System.Drawing.Point(6, 29)
		Me.GName.MaxLength = 100
		Me.GName.TabIndex = 1
		Me.GName.AcceptsReturn = True
		Me.GName.BackColor = System.Drawing.SystemColors.Window
		Me.GName.CausesValidation = True
		Me.GName.Enabled = True
		Me.GName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GName.HideSelection = True
		Me.GName.ReadOnly = False
		Me.GName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.GName.MultiLine = False
		Me.GName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.GName.TabStop = True
		Me.GName.Visible = True
		Me.GName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.GName.Name = "GName"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "انصراف"
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdCancel.Size = New System.Drawing.Size(81, 33)
		Me.cmdCancel.Location = New System.Drawing.Point(63, 79)
		Me.cmdCancel.TabIndex = 4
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
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdOk.Size = New System.Drawing.Size(81, 33)
		Me.cmdOk.Location = New System.Drawing.Point(216, 79)
		Me.cmdOk.TabIndex = 3
		Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOk.CausesValidation = True
		Me.cmdOk.Enabled = True
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.TabStop = True
		Me.cmdOk.Name = "cmdOk"
		Me.Label3.BackColor = System.Drawing.Color.FromARGB(192, 192, 192)
		Me.Label3.Text = " : گروه مافوق "
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.Size = New System.Drawing.Size(67, 16)
		Me.Label3.Location = New System.Drawing.Point(333, 51)
		Me.Label3.TabIndex = 7
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.Enabled = True
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = True
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Visible = True
		Me.Line1.Location = New System.Drawing.Point(7, 76)
		Me.Line1.Size = New System.Drawing.Size(385, 1)
		Me.Line1.Name = "Line1"
		Me.Label2.BackColor = System.Drawing.Color.FromARGB(192, 192, 192)
		Me.Label2.Text = ": شرح"
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.Size = New System.Drawing.Size(30, 16)
		Me.Label2.Location = New System.Drawing.Point(341, 29)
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
		Me.Label1.BackColor = System.Drawing.Color.FromARGB(192, 192, 192)
		Me.Label1.Text = ":   كد"
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.Size = New System.Drawing.Size(25, 16)
		Me.Label1.Location = New System.Drawing.Point(339, 6)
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
		Me.Controls.Add(txtParent)
		Me.Controls.Add(GCode)
		Me.Controls.Add(GName)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOk)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Line1)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
