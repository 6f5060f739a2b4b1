<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmModTotalAcc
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtTotalAccCode As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _AccNature_2 As System.Windows.Forms.RadioButton
    Public WithEvents _AccNature_1 As System.Windows.Forms.RadioButton
    Public WithEvents _AccNature_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents AccNature As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray


	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	 Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModTotalAcc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtTotalAccDesc = New System.Windows.Forms.TextBox()
        Me.txtTotalAccCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._AccNature_2 = New System.Windows.Forms.RadioButton()
        Me._AccNature_1 = New System.Windows.Forms.RadioButton()
        Me._AccNature_0 = New System.Windows.Forms.RadioButton()
        Me.AccNature = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.AccNature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(8, 136)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(57, 33)
        Me.cmdCancel.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "خروج")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(71, 136)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(57, 33)
        Me.cmdSave.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtTotalAccDesc)
        Me.Frame1.Controls.Add(Me.txtTotalAccCode)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(337, 73)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'txtTotalAccDesc
        '
        Me.txtTotalAccDesc.Location = New System.Drawing.Point(8, 40)
        Me.txtTotalAccDesc.Name = "txtTotalAccDesc"
        Me.txtTotalAccDesc.Size = New System.Drawing.Size(241, 21)
        Me.txtTotalAccDesc.TabIndex = 10
        '
        'txtTotalAccCode
        '
        Me.txtTotalAccCode.AcceptsReturn = True
        Me.txtTotalAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTotalAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalAccCode.Location = New System.Drawing.Point(194, 12)
        Me.txtTotalAccCode.MaxLength = 4
        Me.txtTotalAccCode.Name = "txtTotalAccCode"
        Me.txtTotalAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalAccCode.Size = New System.Drawing.Size(55, 21)
        Me.txtTotalAccCode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(256, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = ": كد حساب      "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(256, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ": شرح حساب "
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._AccNature_2)
        Me.Frame2.Controls.Add(Me._AccNature_1)
        Me.Frame2.Controls.Add(Me._AccNature_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 72)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(337, 57)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "ماهيت حساب"
        '
        '_AccNature_2
        '
        Me._AccNature_2.BackColor = System.Drawing.SystemColors.Control
        Me._AccNature_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._AccNature_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._AccNature_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccNature.SetIndex(Me._AccNature_2, CType(2, Short))
        Me._AccNature_2.Location = New System.Drawing.Point(8, 24)
        Me._AccNature_2.Name = "_AccNature_2"
        Me._AccNature_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._AccNature_2.Size = New System.Drawing.Size(86, 17)
        Me._AccNature_2.TabIndex = 5
        Me._AccNature_2.TabStop = True
        Me._AccNature_2.Text = "بدون ماهيت"
        Me._AccNature_2.UseVisualStyleBackColor = False
        '
        '_AccNature_1
        '
        Me._AccNature_1.BackColor = System.Drawing.SystemColors.Control
        Me._AccNature_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._AccNature_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._AccNature_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccNature.SetIndex(Me._AccNature_1, CType(1, Short))
        Me._AccNature_1.Location = New System.Drawing.Point(149, 24)
        Me._AccNature_1.Name = "_AccNature_1"
        Me._AccNature_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._AccNature_1.Size = New System.Drawing.Size(65, 17)
        Me._AccNature_1.TabIndex = 4
        Me._AccNature_1.TabStop = True
        Me._AccNature_1.Text = "بستانكار"
        Me._AccNature_1.UseVisualStyleBackColor = False
        '
        '_AccNature_0
        '
        Me._AccNature_0.BackColor = System.Drawing.SystemColors.Control
        Me._AccNature_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._AccNature_0.Checked = True
        Me._AccNature_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._AccNature_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccNature.SetIndex(Me._AccNature_0, CType(0, Short))
        Me._AccNature_0.Location = New System.Drawing.Point(272, 24)
        Me._AccNature_0.Name = "_AccNature_0"
        Me._AccNature_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._AccNature_0.Size = New System.Drawing.Size(57, 17)
        Me._AccNature_0.TabIndex = 3
        Me._AccNature_0.TabStop = True
        Me._AccNature_0.Text = "بدهكار"
        Me._AccNature_0.UseVisualStyleBackColor = False
        '
        'frmModTotalAcc
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 176)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModTotalAcc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ويژگي هاي حساب کل"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.AccNature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents txtTotalAccDesc As System.Windows.Forms.TextBox
#End Region 
End Class
