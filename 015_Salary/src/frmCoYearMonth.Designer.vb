<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoYearMonth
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
	Public WithEvents TCoCode As System.Windows.Forms.TextBox
	Public WithEvents FCoCode As System.Windows.Forms.TextBox
	Public WithEvents FPcode As System.Windows.Forms.TextBox
	Public WithEvents TPcode As System.Windows.Forms.TextBox
	Public WithEvents yeeaar As System.Windows.Forms.TextBox
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	Public WithEvents m_save As System.Windows.Forms.Button
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoYearMonth))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.TCoCode = New System.Windows.Forms.TextBox
		Me.FCoCode = New System.Windows.Forms.TextBox
		Me.FPcode = New System.Windows.Forms.TextBox
		Me.TPcode = New System.Windows.Forms.TextBox
		Me.yeeaar = New System.Windows.Forms.TextBox
		Me.Moonth = New System.Windows.Forms.ComboBox
		Me.Report1 = New AxCrystal.AxCrystalReport
		Me.m_save = New System.Windows.Forms.Button
		Me.m_exit = New System.Windows.Forms.Button
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.TCoCode.AcceptsReturn = True
		Me.TCoCode.BackColor = System.Drawing.Color.White
		Me.TCoCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TCoCode.ForeColor = System.Drawing.Color.Blue
		Me.TCoCode.Location = New System.Drawing.Point(40, 52)
		Me.TCoCode.MaxLength = 0
		Me.TCoCode.Name = "TCoCode"
		Me.TCoCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TCoCode.Size = New System.Drawing.Size(46, 19)
		Me.TCoCode.TabIndex = 3
		Me.TCoCode.Text = "999999"
		Me.TCoCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FCoCode.AcceptsReturn = True
		Me.FCoCode.BackColor = System.Drawing.Color.White
		Me.FCoCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FCoCode.ForeColor = System.Drawing.Color.Blue
		Me.FCoCode.Location = New System.Drawing.Point(224, 56)
		Me.FCoCode.MaxLength = 0
		Me.FCoCode.Name = "FCoCode"
		Me.FCoCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FCoCode.Size = New System.Drawing.Size(52, 19)
		Me.FCoCode.TabIndex = 2
		Me.FCoCode.Text = "1"
		Me.FCoCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.FPcode.AcceptsReturn = True
		Me.FPcode.BackColor = System.Drawing.Color.White
		Me.FPcode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FPcode.ForeColor = System.Drawing.Color.Blue
		Me.FPcode.Location = New System.Drawing.Point(224, 96)
		Me.FPcode.MaxLength = 0
		Me.FPcode.Name = "FPcode"
		Me.FPcode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FPcode.Size = New System.Drawing.Size(52, 19)
		Me.FPcode.TabIndex = 4
		Me.FPcode.Text = "1"
		Me.FPcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.TPcode.AcceptsReturn = True
		Me.TPcode.BackColor = System.Drawing.Color.White
		Me.TPcode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TPcode.ForeColor = System.Drawing.Color.Blue
		Me.TPcode.Location = New System.Drawing.Point(40, 96)
		Me.TPcode.MaxLength = 0
		Me.TPcode.Name = "TPcode"
		Me.TPcode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TPcode.Size = New System.Drawing.Size(46, 19)
		Me.TPcode.TabIndex = 5
		Me.TPcode.Text = "999999"
		Me.TPcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.yeeaar.AcceptsReturn = True
		Me.yeeaar.BackColor = System.Drawing.Color.White
		Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.yeeaar.ForeColor = System.Drawing.Color.Blue
		Me.yeeaar.Location = New System.Drawing.Point(240, 20)
		Me.yeeaar.MaxLength = 0
		Me.yeeaar.Name = "yeeaar"
		Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.yeeaar.Size = New System.Drawing.Size(34, 19)
		Me.yeeaar.TabIndex = 0
		Me.yeeaar.Text = "1378"
		Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Moonth.BackColor = System.Drawing.SystemColors.Window
		Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Moonth.Location = New System.Drawing.Point(16, 18)
		Me.Moonth.Name = "Moonth"
		Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Moonth.Size = New System.Drawing.Size(73, 21)
		Me.Moonth.TabIndex = 1
		Me.Report1.Enabled = True
		Me.Report1.Location = New System.Drawing.Point(168, 136)
		Me.Report1.Name = "Report1"
		Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.Report1.Size = New System.Drawing.Size(28, 28)
		Me.Report1.TabIndex = 6
		Me.m_save.BackColor = System.Drawing.SystemColors.Control
		Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_save.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_save.Location = New System.Drawing.Point(232, 136)
		Me.m_save.Name = "m_save"
		Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_save.Size = New System.Drawing.Size(105, 33)
		Me.m_save.TabIndex = 6
		Me.m_save.Text = "توليد گزارش"
		Me.m_save.UseVisualStyleBackColor = False
		Me.m_exit.BackColor = System.Drawing.SystemColors.Control
		Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_exit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_exit.Location = New System.Drawing.Point(24, 136)
		Me.m_exit.Name = "m_exit"
		Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_exit.Size = New System.Drawing.Size(97, 33)
		Me.m_exit.TabIndex = 7
		Me.m_exit.Text = "خروج"
		Me.m_exit.UseVisualStyleBackColor = False
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(278, 56)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label6.Size = New System.Drawing.Size(80, 16)
		Me.Label6.TabIndex = 13
		Me.Label6.Text = "از مركز هزينه :"
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(93, 56)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label5.Size = New System.Drawing.Size(78, 16)
		Me.Label5.TabIndex = 12
		Me.Label5.Text = "تا مركز هزينه :"
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(0, 128)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(368, 1)
		Me.Line1.TabIndex = 14
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(89, 95)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(77, 16)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "تا كد پرسنلي : "
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(274, 95)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(79, 16)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "از كد پرسنلي : "
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(280, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(33, 16)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = ": سال"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(91, 21)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(28, 16)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = ": ماه"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(369, 174)
		Me.ControlBox = False
		Me.Controls.Add(Me.TCoCode)
		Me.Controls.Add(Me.FCoCode)
		Me.Controls.Add(Me.FPcode)
		Me.Controls.Add(Me.TPcode)
		Me.Controls.Add(Me.yeeaar)
		Me.Controls.Add(Me.Moonth)
		Me.Controls.Add(Me.Report1)
		Me.Controls.Add(Me.m_save)
		Me.Controls.Add(Me.m_exit)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(149, 111)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCoYearMonth"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "گزارش ليست حقوق و مزايا"
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
