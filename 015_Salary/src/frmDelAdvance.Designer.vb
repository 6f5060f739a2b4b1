<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDelAdvance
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
	Public WithEvents yeeaar As System.Windows.Forms.TextBox
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents m_save As System.Windows.Forms.Button
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDelAdvance))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip
		Me.m_save = New System.Windows.Forms.Button
		Me.m_exit = New System.Windows.Forms.Button
		Me.yeeaar = New System.Windows.Forms.TextBox
		Me.Moonth = New System.Windows.Forms.ComboBox
		Me._Label1_0 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.m_save.BackColor = System.Drawing.SystemColors.Control
		Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_save.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
		Me.m_save.Location = New System.Drawing.Point(88, 79)
		Me.m_save.Name = "m_save"
		Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_save.Size = New System.Drawing.Size(61, 37)
		Me.m_save.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.m_save, "برگشت")
		Me.m_save.UseVisualStyleBackColor = False
		Me.m_exit.BackColor = System.Drawing.SystemColors.Control
		Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
		Me.m_exit.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
		Me.m_exit.Location = New System.Drawing.Point(12, 79)
		Me.m_exit.Name = "m_exit"
		Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.m_exit.Size = New System.Drawing.Size(61, 37)
		Me.m_exit.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
		Me.m_exit.UseVisualStyleBackColor = False
		Me.yeeaar.AcceptsReturn = True
		Me.yeeaar.BackColor = System.Drawing.Color.White
		Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.yeeaar.ForeColor = System.Drawing.Color.Blue
		Me.yeeaar.Location = New System.Drawing.Point(238, 15)
		Me.yeeaar.MaxLength = 0
		Me.yeeaar.Name = "yeeaar"
		Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.yeeaar.Size = New System.Drawing.Size(41, 23)
		Me.yeeaar.TabIndex = 0
		Me.yeeaar.Text = "1378"
		Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Moonth.BackColor = System.Drawing.SystemColors.Window
		Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Moonth.Location = New System.Drawing.Point(38, 16)
		Me.Moonth.Name = "Moonth"
		Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Moonth.Size = New System.Drawing.Size(97, 21)
		Me.Moonth.TabIndex = 1
		Me._Label1_0.AutoSize = True
		Me._Label1_0.BackColor = System.Drawing.Color.Transparent
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(290, 18)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(33, 16)
		Me._Label1_0.TabIndex = 5
		Me._Label1_0.Text = ": سال"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(141, 17)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(28, 16)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = ": ماه"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(364, 125)
		Me.ControlBox = False
		Me.Controls.Add(Me.yeeaar)
		Me.Controls.Add(Me.Moonth)
		Me.Controls.Add(Me.m_save)
		Me.Controls.Add(Me.m_exit)
		Me.Controls.Add(Me._Label1_0)
		Me.Controls.Add(Me.Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(122, 140)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDelAdvance"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "برگشت مساعده "
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
