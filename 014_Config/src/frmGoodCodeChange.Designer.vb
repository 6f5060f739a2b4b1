<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGoodCodeChange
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
	Public WithEvents CmdExit As System.Windows.Forms.Button
	Public WithEvents CmdOk As System.Windows.Forms.Button
	Public WithEvents txtNewGoodCode As System.Windows.Forms.TextBox
	Public WithEvents txtOldGoodCode As System.Windows.Forms.TextBox
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodCodeChange))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.txtNewGoodCode = New System.Windows.Forms.TextBox()
        Me.txtOldGoodCode = New System.Windows.Forms.TextBox()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNewGoodName = New System.Windows.Forms.TextBox()
        Me.TxtOldGoodName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(12, 96)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExit.Size = New System.Drawing.Size(55, 30)
        Me.CmdExit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.CmdExit, "خروج")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(84, 96)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdOk.Size = New System.Drawing.Size(55, 30)
        Me.CmdOk.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.CmdOk, "جايگزيني")
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'txtNewGoodCode
        '
        Me.txtNewGoodCode.AcceptsReturn = True
        Me.txtNewGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewGoodCode.ForeColor = System.Drawing.Color.Maroon
        Me.txtNewGoodCode.Location = New System.Drawing.Point(396, 42)
        Me.txtNewGoodCode.MaxLength = 20
        Me.txtNewGoodCode.Name = "txtNewGoodCode"
        Me.txtNewGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewGoodCode.Size = New System.Drawing.Size(111, 21)
        Me.txtNewGoodCode.TabIndex = 1
        '
        'txtOldGoodCode
        '
        Me.txtOldGoodCode.AcceptsReturn = True
        Me.txtOldGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtOldGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOldGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtOldGoodCode.Location = New System.Drawing.Point(396, 14)
        Me.txtOldGoodCode.MaxLength = 20
        Me.txtOldGoodCode.Name = "txtOldGoodCode"
        Me.txtOldGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOldGoodCode.Size = New System.Drawing.Size(111, 21)
        Me.txtOldGoodCode.TabIndex = 0
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Chocolate
        Me.Line1.Location = New System.Drawing.Point(0, 84)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(599, 1)
        Me.Line1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(513, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "كد كالاي جديد :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(513, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "كد كالاي قبلي :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtNewGoodName
        '
        Me.TxtNewGoodName.AcceptsReturn = True
        Me.TxtNewGoodName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNewGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNewGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtNewGoodName.Enabled = False
        Me.TxtNewGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNewGoodName.ForeColor = System.Drawing.Color.Maroon
        Me.TxtNewGoodName.Location = New System.Drawing.Point(8, 42)
        Me.TxtNewGoodName.MaxLength = 20
        Me.TxtNewGoodName.Name = "TxtNewGoodName"
        Me.TxtNewGoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNewGoodName.Size = New System.Drawing.Size(384, 21)
        Me.TxtNewGoodName.TabIndex = 8
        '
        'TxtOldGoodName
        '
        Me.TxtOldGoodName.AcceptsReturn = True
        Me.TxtOldGoodName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtOldGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOldGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtOldGoodName.Enabled = False
        Me.TxtOldGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOldGoodName.ForeColor = System.Drawing.Color.Black
        Me.TxtOldGoodName.Location = New System.Drawing.Point(8, 14)
        Me.TxtOldGoodName.MaxLength = 20
        Me.TxtOldGoodName.Name = "TxtOldGoodName"
        Me.TxtOldGoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtOldGoodName.Size = New System.Drawing.Size(384, 21)
        Me.TxtOldGoodName.TabIndex = 7
        '
        'frmGoodCodeChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(600, 138)
        Me.Controls.Add(Me.TxtNewGoodName)
        Me.Controls.Add(Me.TxtOldGoodName)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.txtNewGoodCode)
        Me.Controls.Add(Me.txtOldGoodCode)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodCodeChange"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تغيير كد كالا"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents TxtNewGoodName As System.Windows.Forms.TextBox
	Public WithEvents TxtOldGoodName As System.Windows.Forms.TextBox
#End Region 
End Class
