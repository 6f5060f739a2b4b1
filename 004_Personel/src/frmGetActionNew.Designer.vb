<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetActionNew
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
    Public WithEvents Moonth As System.Windows.Forms.TextBox
    Public WithEvents m_Save As System.Windows.Forms.Button
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGetActionNew))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_Save = New System.Windows.Forms.Button()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.yeeaar = New System.Windows.Forms.TextBox()
        Me.Moonth = New System.Windows.Forms.TextBox()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ExpDlg = New System.Windows.Forms.OpenFileDialog()
        Me.InfLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'm_Save
        '
        Me.m_Save.BackColor = System.Drawing.SystemColors.Control
        Me.m_Save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Save.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Save.Image = CType(resources.GetObject("m_Save.Image"), System.Drawing.Image)
        Me.m_Save.Location = New System.Drawing.Point(82, 108)
        Me.m_Save.Name = "m_Save"
        Me.m_Save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Save.Size = New System.Drawing.Size(56, 34)
        Me.m_Save.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.m_Save, "ثبت")
        Me.m_Save.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(12, 108)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(56, 34)
        Me.m_exit.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(281, 108)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.Size = New System.Drawing.Size(56, 34)
        Me.CmdRet.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازیابی")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'yeeaar
        '
        Me.yeeaar.AcceptsReturn = True
        Me.yeeaar.BackColor = System.Drawing.Color.White
        Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.yeeaar.Location = New System.Drawing.Point(265, 6)
        Me.yeeaar.MaxLength = 0
        Me.yeeaar.Name = "yeeaar"
        Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.yeeaar.Size = New System.Drawing.Size(34, 21)
        Me.yeeaar.TabIndex = 0
        Me.yeeaar.Text = "1380"
        Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.yeeaar.Visible = False
        '
        'Moonth
        '
        Me.Moonth.AcceptsReturn = True
        Me.Moonth.BackColor = System.Drawing.Color.White
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Moonth.ForeColor = System.Drawing.Color.Blue
        Me.Moonth.Location = New System.Drawing.Point(115, 6)
        Me.Moonth.MaxLength = 0
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Moonth.Size = New System.Drawing.Size(23, 21)
        Me.Moonth.TabIndex = 1
        Me.Moonth.Text = "1"
        Me.Moonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Moonth.Visible = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Maroon
        Me.Line1.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Line1.Location = New System.Drawing.Point(-1, 95)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(352, 2)
        Me.Line1.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(172, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = ": ماه"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(305, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "سال :"
        Me.Label1.Visible = False
        '
        'InfLabel
        '
        Me.InfLabel.AutoSize = True
        Me.InfLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InfLabel.ForeColor = System.Drawing.Color.Brown
        Me.InfLabel.Location = New System.Drawing.Point(12, 58)
        Me.InfLabel.Name = "InfLabel"
        Me.InfLabel.Size = New System.Drawing.Size(0, 13)
        Me.InfLabel.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Maroon
        Me.Label3.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label3.Location = New System.Drawing.Point(-1, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(352, 2)
        Me.Label3.TabIndex = 13
        '
        'frmGetActionNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(352, 149)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.InfLabel)
        Me.Controls.Add(Me.CmdRet)
        Me.Controls.Add(Me.yeeaar)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.m_Save)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetActionNew"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "خواندن اطلاعات كاركرد از پرونده -جديد"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExpDlg As OpenFileDialog
    Friend WithEvents CmdRet As System.Windows.Forms.Button
    Friend WithEvents InfLabel As System.Windows.Forms.Label
    Public WithEvents Label3 As Label
#End Region
End Class
