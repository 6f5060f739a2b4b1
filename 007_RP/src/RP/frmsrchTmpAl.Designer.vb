Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmsrchTmpAl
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
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents opAl As System.Windows.Forms.RadioButton
	Public WithEvents opTmp As System.Windows.Forms.RadioButton
	Public WithEvents txtAl As System.Windows.Forms.TextBox
	Public WithEvents txtTmp As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsrchTmpAl))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command2 = New System.Windows.Forms.Button()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.opAl = New System.Windows.Forms.RadioButton()
		Me.opTmp = New System.Windows.Forms.RadioButton()
		Me.txtAl = New System.Windows.Forms.TextBox()
		Me.txtTmp = New System.Windows.Forms.TextBox()
		Me.Frame2.SuspendLayout
		Me.Frame1.SuspendLayout
		Me.SuspendLayout
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Image = CType(resources.GetObject("Command2.Image"),System.Drawing.Image)
		Me.Command2.Location = New System.Drawing.Point(6, 12)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(58, 33)
		Me.Command2.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.Command2, "خروج")
		Me.Command2.UseVisualStyleBackColor = false
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = CType(resources.GetObject("Command1.Image"),System.Drawing.Image)
		Me.Command1.Location = New System.Drawing.Point(70, 12)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(58, 33)
		Me.Command1.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.Command1, "تاييد")
		Me.Command1.UseVisualStyleBackColor = false
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.Command2)
		Me.Frame2.Controls.Add(Me.Command1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 120)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(289, 49)
		Me.Frame2.TabIndex = 3
		Me.Frame2.TabStop = false
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.opAl)
		Me.Frame1.Controls.Add(Me.opTmp)
		Me.Frame1.Controls.Add(Me.txtAl)
		Me.Frame1.Controls.Add(Me.txtTmp)
		Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(289, 121)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = false
		Me.Frame1.Text = "تعيين نوع جستجو"
		'
		'opAl
		'
		Me.opAl.BackColor = System.Drawing.Color.Transparent
		Me.opAl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.opAl.Checked = true
		Me.opAl.Cursor = System.Windows.Forms.Cursors.Default
		Me.opAl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.opAl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opAl.Location = New System.Drawing.Point(138, 32)
		Me.opAl.Name = "opAl"
		Me.opAl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opAl.Size = New System.Drawing.Size(145, 25)
		Me.opAl.TabIndex = 7
		Me.opAl.TabStop = true
		Me.opAl.Text = "جستجو بر اساس  شماره دائم"
		Me.opAl.UseVisualStyleBackColor = false
		'
		'opTmp
		'
		Me.opTmp.BackColor = System.Drawing.Color.Transparent
		Me.opTmp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.opTmp.Cursor = System.Windows.Forms.Cursors.Default
		Me.opTmp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.opTmp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTmp.Location = New System.Drawing.Point(138, 72)
		Me.opTmp.Name = "opTmp"
		Me.opTmp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opTmp.Size = New System.Drawing.Size(145, 17)
		Me.opTmp.TabIndex = 6
		Me.opTmp.TabStop = true
		Me.opTmp.Text = "جستجو بر اساس  شماره موقت"
		Me.opTmp.UseVisualStyleBackColor = false
		'
		'txtAl
		'
		Me.txtAl.AcceptsReturn = true
		Me.txtAl.BackColor = System.Drawing.SystemColors.Window
		Me.txtAl.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAl.Location = New System.Drawing.Point(47, 35)
		Me.txtAl.MaxLength = 0
		Me.txtAl.Name = "txtAl"
		Me.txtAl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAl.Size = New System.Drawing.Size(81, 21)
		Me.txtAl.TabIndex = 2
		'
		'txtTmp
		'
		Me.txtTmp.AcceptsReturn = true
		Me.txtTmp.BackColor = System.Drawing.SystemColors.Window
		Me.txtTmp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTmp.Enabled = false
		Me.txtTmp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTmp.Location = New System.Drawing.Point(47, 72)
		Me.txtTmp.MaxLength = 0
		Me.txtTmp.Name = "txtTmp"
		Me.txtTmp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmp.Size = New System.Drawing.Size(81, 21)
		Me.txtTmp.TabIndex = 1
		'
		'frmsrchTmpAl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(289, 171)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "frmsrchTmpAl"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "جستجوي شماره سند"
		Me.Frame2.ResumeLayout(false)
		Me.Frame1.ResumeLayout(false)
		Me.Frame1.PerformLayout
		Me.ResumeLayout(false)

End Sub
#End Region 

	
End Class
End Namespace
