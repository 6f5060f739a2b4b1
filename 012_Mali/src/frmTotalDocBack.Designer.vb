<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTotalDocBack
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
	Public WithEvents ToNo As System.Windows.Forms.TextBox
	Public WithEvents FromNo As System.Windows.Forms.TextBox
	Public WithEvents Year_Renamed As System.Windows.Forms.TextBox
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTotalDocBack))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToNo = New System.Windows.Forms.TextBox
		Me.FromNo = New System.Windows.Forms.TextBox
		Me.Year_Renamed = New System.Windows.Forms.TextBox
		Me.cmdBack = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToNo.AcceptsReturn = True
		Me.ToNo.BackColor = System.Drawing.SystemColors.Window
		Me.ToNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ToNo.ForeColor = System.Drawing.Color.Black
		Me.ToNo.Location = New System.Drawing.Point(12, 56)
		Me.ToNo.MaxLength = 4
		Me.ToNo.Name = "ToNo"
		Me.ToNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ToNo.Size = New System.Drawing.Size(40, 22)
		Me.ToNo.TabIndex = 5
		Me.FromNo.AcceptsReturn = True
		Me.FromNo.BackColor = System.Drawing.SystemColors.Window
		Me.FromNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FromNo.Enabled = False
		Me.FromNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FromNo.Location = New System.Drawing.Point(90, 56)
		Me.FromNo.MaxLength = 4
		Me.FromNo.Name = "FromNo"
		Me.FromNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FromNo.Size = New System.Drawing.Size(39, 22)
		Me.FromNo.TabIndex = 4
		Me.Year_Renamed.AcceptsReturn = True
		Me.Year_Renamed.BackColor = System.Drawing.SystemColors.Window
		Me.Year_Renamed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Year_Renamed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Year_Renamed.Enabled = False
		Me.Year_Renamed.ForeColor = System.Drawing.Color.Black
		Me.Year_Renamed.Location = New System.Drawing.Point(165, 6)
		Me.Year_Renamed.MaxLength = 4
		Me.Year_Renamed.Name = "Year_Renamed"
		Me.Year_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Year_Renamed.Size = New System.Drawing.Size(47, 22)
		Me.Year_Renamed.TabIndex = 0
		Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBack.Image = CType(resources.GetObject("cmdBack.Image"), System.Drawing.Image)
		Me.cmdBack.Location = New System.Drawing.Point(68, 97)
		Me.cmdBack.Name = "cmdBack"
		Me.cmdBack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBack.Size = New System.Drawing.Size(54, 33)
		Me.cmdBack.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmdBack, "برگشت")
		Me.cmdBack.UseVisualStyleBackColor = False
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.Location = New System.Drawing.Point(8, 97)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(54, 33)
		Me.cmdExit.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(165, 56)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(121, 13)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "محدوده شماره سند كل :"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(135, 56)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(24, 17)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = ": از"
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(58, 56)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(25, 17)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = ": تا"
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(219, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(64, 17)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = ": سال مالی"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(289, 142)
		Me.ControlBox = False
		Me.Controls.Add(Me.ToNo)
		Me.Controls.Add(Me.FromNo)
		Me.Controls.Add(Me.Year_Renamed)
		Me.Controls.Add(Me.cmdBack)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(133, 167)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTotalDocBack"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "برگشت دفاتر قانوني"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
