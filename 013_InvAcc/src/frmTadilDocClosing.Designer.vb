<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTadilDocClosing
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
	Private ADOBind_adcInv As Microsoft.VisualBasic.Compatibility.VB6.MBindingCollection
	Public WithEvents exitbutton As System.Windows.Forms.Button
	Public WithEvents Financyear As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents okbutton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTadilDocClosing))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.exitbutton = New System.Windows.Forms.Button
		Me.okbutton = New System.Windows.Forms.Button
		Me.cmdDel = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.CmbInv = New System.Windows.Forms.ComboBox
		Me.Financyear = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.SuspendLayout()
		'
		'exitbutton
		'
		Me.exitbutton.BackColor = System.Drawing.SystemColors.Control
		Me.exitbutton.Cursor = System.Windows.Forms.Cursors.Default
		Me.exitbutton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
		Me.exitbutton.Location = New System.Drawing.Point(29, 98)
		Me.exitbutton.Name = "exitbutton"
		Me.exitbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.exitbutton.Size = New System.Drawing.Size(61, 39)
		Me.exitbutton.TabIndex = 5
		Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.exitbutton, "خروج")
		Me.exitbutton.UseVisualStyleBackColor = False
		'
		'okbutton
		'
		Me.okbutton.BackColor = System.Drawing.SystemColors.Control
		Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
		Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
		Me.okbutton.Location = New System.Drawing.Point(118, 98)
		Me.okbutton.Name = "okbutton"
		Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.okbutton.Size = New System.Drawing.Size(61, 39)
		Me.okbutton.TabIndex = 4
		Me.okbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.okbutton, "ثبت")
		Me.okbutton.UseVisualStyleBackColor = False
		'
		'cmdDel
		'
		Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
		Me.cmdDel.Location = New System.Drawing.Point(323, 98)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdDel.Size = New System.Drawing.Size(61, 39)
		Me.cmdDel.TabIndex = 9
		Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
		Me.cmdDel.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.CmbInv)
		Me.Frame2.Controls.Add(Me.Financyear)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 0)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(401, 73)
		Me.Frame2.TabIndex = 6
		Me.Frame2.TabStop = False
		'
		'CmbInv
		'
		Me.CmbInv.DisplayMember = "InvName"
		Me.CmbInv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CmbInv.FormattingEnabled = True
		Me.CmbInv.Location = New System.Drawing.Point(132, 41)
		Me.CmbInv.Name = "CmbInv"
		Me.CmbInv.Size = New System.Drawing.Size(185, 21)
		Me.CmbInv.TabIndex = 42
		Me.CmbInv.ValueMember = "InvCode"
		'
		'Financyear
		'
		Me.Financyear.AcceptsReturn = True
		Me.Financyear.BackColor = System.Drawing.SystemColors.Menu
		Me.Financyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Financyear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Financyear.Enabled = False
		Me.Financyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Financyear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Financyear.Location = New System.Drawing.Point(269, 14)
		Me.Financyear.MaxLength = 0
		Me.Financyear.Name = "Financyear"
		Me.Financyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Financyear.Size = New System.Drawing.Size(48, 21)
		Me.Financyear.TabIndex = 0
		Me.Financyear.TabStop = False
		Me.Financyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(333, 44)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(36, 21)
		Me.Label2.TabIndex = 41
		Me.Label2.Text = "انبار:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(323, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(72, 17)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "سال مالي:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmTadilDocClosing
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(401, 149)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.exitbutton)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.okbutton)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTadilDocClosing"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "تعدیلات محاسبه نشده"
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Friend WithEvents CmbInv As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
#End Region
End Class
