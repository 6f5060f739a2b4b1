<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuyCost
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
	Public WithEvents _EndType_1 As System.Windows.Forms.RadioButton
	Public WithEvents EmpType As System.Windows.Forms.ComboBox
	Public WithEvents _EndType_0 As System.Windows.Forms.RadioButton
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents m_save As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Yeeaar As System.Windows.Forms.TextBox
	Public WithEvents FdateStr As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Line4_0 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents _Line4_1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents EndType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Line4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuyCost))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_exit = New System.Windows.Forms.Button
        Me.m_save = New System.Windows.Forms.Button
        Me._EndType_1 = New System.Windows.Forms.RadioButton
        Me.EmpType = New System.Windows.Forms.ComboBox
        Me._EndType_0 = New System.Windows.Forms.RadioButton
        Me.Moonth = New System.Windows.Forms.ComboBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Yeeaar = New System.Windows.Forms.TextBox
        Me.FdateStr = New System.Windows.Forms.MaskedTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._Line4_0 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Line2 = New System.Windows.Forms.Label
        Me.Line3 = New System.Windows.Forms.Label
        Me._Line4_1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.EndType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Line4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.EndType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(12, 190)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(60, 33)
        Me.m_exit.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_save
        '
        Me.m_save.BackColor = System.Drawing.SystemColors.Control
        Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
        Me.m_save.Location = New System.Drawing.Point(89, 190)
        Me.m_save.Name = "m_save"
        Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_save.Size = New System.Drawing.Size(60, 33)
        Me.m_save.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.m_save, "محاسبه")
        Me.m_save.UseVisualStyleBackColor = False
        '
        '_EndType_1
        '
        Me._EndType_1.BackColor = System.Drawing.SystemColors.Control
        Me._EndType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._EndType_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._EndType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EndType.SetIndex(Me._EndType_1, CType(1, Short))
        Me._EndType_1.Location = New System.Drawing.Point(205, 101)
        Me._EndType_1.Name = "_EndType_1"
        Me._EndType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._EndType_1.Size = New System.Drawing.Size(85, 19)
        Me._EndType_1.TabIndex = 9
        Me._EndType_1.TabStop = True
        Me._EndType_1.Text = "تاريخ خاص"
        Me._EndType_1.UseVisualStyleBackColor = False
        '
        'EmpType
        '
        Me.EmpType.BackColor = System.Drawing.SystemColors.Window
        Me.EmpType.Cursor = System.Windows.Forms.Cursors.Default
        Me.EmpType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmpType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EmpType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EmpType.Location = New System.Drawing.Point(139, 144)
        Me.EmpType.Name = "EmpType"
        Me.EmpType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmpType.Size = New System.Drawing.Size(150, 22)
        Me.EmpType.TabIndex = 11
        '
        '_EndType_0
        '
        Me._EndType_0.BackColor = System.Drawing.SystemColors.Control
        Me._EndType_0.Checked = True
        Me._EndType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._EndType_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._EndType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EndType.SetIndex(Me._EndType_0, CType(0, Short))
        Me._EndType_0.Location = New System.Drawing.Point(176, 71)
        Me._EndType_0.Name = "_EndType_0"
        Me._EndType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._EndType_0.Size = New System.Drawing.Size(114, 23)
        Me._EndType_0.TabIndex = 8
        Me._EndType_0.TabStop = True
        Me._EndType_0.Text = "تاريخ استخدام"
        Me._EndType_0.UseVisualStyleBackColor = False
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(20, 16)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Moonth.Size = New System.Drawing.Size(119, 21)
        Me.Moonth.TabIndex = 1
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Enabled = False
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(256, 16)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(33, 23)
        Me.Text1.TabIndex = 6
        Me.Text1.Text = "Text1"
        Me.Text1.Visible = False
        '
        'Yeeaar
        '
        Me.Yeeaar.AcceptsReturn = True
        Me.Yeeaar.BackColor = System.Drawing.SystemColors.Window
        Me.Yeeaar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yeeaar.Enabled = False
        Me.Yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.Yeeaar.Location = New System.Drawing.Point(304, 16)
        Me.Yeeaar.MaxLength = 0
        Me.Yeeaar.Name = "Yeeaar"
        Me.Yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yeeaar.Size = New System.Drawing.Size(33, 16)
        Me.Yeeaar.TabIndex = 5
        Me.Yeeaar.Text = "1377"
        Me.Yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FdateStr
        '
        Me.FdateStr.AllowPromptAsInput = False
        Me.FdateStr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FdateStr.Location = New System.Drawing.Point(120, 100)
        Me.FdateStr.Mask = "####/##/##"
        Me.FdateStr.Name = "FdateStr"
        Me.FdateStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FdateStr.Size = New System.Drawing.Size(77, 22)
        Me.FdateStr.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(295, 147)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(81, 17)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = ": نوع استخدام"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(309, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "مبناي کارکرد"
        '
        '_Line4_0
        '
        Me._Line4_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.SetIndex(Me._Line4_0, CType(0, Short))
        Me._Line4_0.Location = New System.Drawing.Point(392, 8)
        Me._Line4_0.Name = "_Line4_0"
        Me._Line4_0.Size = New System.Drawing.Size(1, 220)
        Me._Line4_0.TabIndex = 13
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(4, 184)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(388, 1)
        Me.Line1.TabIndex = 14
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(4, 8)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(388, 1)
        Me.Line2.TabIndex = 15
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(4, 228)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(388, 1)
        Me.Line3.TabIndex = 16
        '
        '_Line4_1
        '
        Me._Line4_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.SetIndex(Me._Line4_1, CType(1, Short))
        Me._Line4_1.Location = New System.Drawing.Point(4, 8)
        Me._Line4_1.Name = "_Line4_1"
        Me._Line4_1.Size = New System.Drawing.Size(1, 220)
        Me._Line4_1.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(343, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(42, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ": سال"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(145, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ": ماه"
        '
        'EndType
        '
        '
        'Line4
        '
        '
        'frmBuyCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 232)
        Me.Controls.Add(Me._EndType_1)
        Me.Controls.Add(Me.EmpType)
        Me.Controls.Add(Me._EndType_0)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.m_save)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Yeeaar)
        Me.Controls.Add(Me.FdateStr)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me._Line4_0)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me._Line4_1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 130)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuyCost"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "محاسبه بازخريد سنوات گروهي"
        CType(Me.EndType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
