<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmChangeDetailCode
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
    Public WithEvents replace_Renamed As System.Windows.Forms.Button
    Public WithEvents exit_Renamed As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents newDetailCode As System.Windows.Forms.TextBox
    Public WithEvents currentDetailCode As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.replace_Renamed = New System.Windows.Forms.Button()
        Me.exit_Renamed = New System.Windows.Forms.Button()
        Me.newDetailCode = New System.Windows.Forms.TextBox()
        Me.currentDetailCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.replace_Renamed)
        Me.Frame1.Controls.Add(Me.exit_Renamed)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 64)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(193, 49)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'replace_Renamed
        '
        Me.replace_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.replace_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.replace_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.replace_Renamed.Location = New System.Drawing.Point(104, 16)
        Me.replace_Renamed.Name = "replace_Renamed"
        Me.replace_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.replace_Renamed.Size = New System.Drawing.Size(81, 25)
        Me.replace_Renamed.TabIndex = 6
        Me.replace_Renamed.Text = "جايگزيني"
        Me.replace_Renamed.UseVisualStyleBackColor = False
        '
        'exit_Renamed
        '
        Me.exit_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.exit_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.exit_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exit_Renamed.Location = New System.Drawing.Point(8, 16)
        Me.exit_Renamed.Name = "exit_Renamed"
        Me.exit_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exit_Renamed.Size = New System.Drawing.Size(81, 25)
        Me.exit_Renamed.TabIndex = 5
        Me.exit_Renamed.Text = "خروج"
        Me.exit_Renamed.UseVisualStyleBackColor = False
        '
        'newDetailCode
        '
        Me.newDetailCode.AcceptsReturn = True
        Me.newDetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.newDetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.newDetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.newDetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.newDetailCode.Location = New System.Drawing.Point(32, 40)
        Me.newDetailCode.MaxLength = 6
        Me.newDetailCode.Name = "newDetailCode"
        Me.newDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.newDetailCode.Size = New System.Drawing.Size(105, 19)
        Me.newDetailCode.TabIndex = 2
        '
        'currentDetailCode
        '
        Me.currentDetailCode.AcceptsReturn = True
        Me.currentDetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.currentDetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.currentDetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.currentDetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.currentDetailCode.Location = New System.Drawing.Point(32, 8)
        Me.currentDetailCode.MaxLength = 0
        Me.currentDetailCode.Name = "currentDetailCode"
        Me.currentDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.currentDetailCode.Size = New System.Drawing.Size(105, 19)
        Me.currentDetailCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(144, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "كد جديد: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(144, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد كنوني: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmChangeDetailCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(211, 117)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.newDetailCode)
        Me.Controls.Add(Me.currentDetailCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeDetailCode"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تغيير كد تفصيل"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
