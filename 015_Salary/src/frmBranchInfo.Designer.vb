<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBranchInfo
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
	' Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents AccCondition As System.Windows.Forms.CheckBox
    Public WithEvents AstAccDesc As System.Windows.Forms.TextBox
    Public WithEvents AstAcccode As System.Windows.Forms.TextBox
    Public WithEvents TaxType As System.Windows.Forms.ComboBox
    Public WithEvents DetailAccDesc As System.Windows.Forms.TextBox
    Public WithEvents DetailAccCode As System.Windows.Forms.TextBox
    Public WithEvents BranchDesc As System.Windows.Forms.TextBox
    Public WithEvents BranchCode As System.Windows.Forms.TextBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager
        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmBranchInfo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.AccCondition = New System.Windows.Forms.CheckBox
        Me.AstAccDesc = New System.Windows.Forms.TextBox
        Me.AstAcccode = New System.Windows.Forms.TextBox
        Me.TaxType = New System.Windows.Forms.ComboBox
        Me.DetailAccDesc = New System.Windows.Forms.TextBox
        Me.DetailAccCode = New System.Windows.Forms.TextBox
        Me.BranchDesc = New System.Windows.Forms.TextBox
        Me.BranchCode = New System.Windows.Forms.TextBox
        Me.Line2 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.WorkCode = New System.Windows.Forms.TextBox
        Me.WorkDesc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtWorkAdr = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(248, 293)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(89, 33)
        Me.cmdOk.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(40, 293)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(89, 33)
        Me.cmdCancel.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'AccCondition
        '
        Me.AccCondition.BackColor = System.Drawing.Color.Transparent
        Me.AccCondition.Cursor = System.Windows.Forms.Cursors.Default
        Me.AccCondition.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccCondition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccCondition.Location = New System.Drawing.Point(12, 120)
        Me.AccCondition.Name = "AccCondition"
        Me.AccCondition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AccCondition.Size = New System.Drawing.Size(65, 17)
        Me.AccCondition.TabIndex = 14
        Me.AccCondition.Text = "تفصيل دار"
        Me.AccCondition.UseVisualStyleBackColor = False
        '
        'AstAccDesc
        '
        Me.AstAccDesc.AcceptsReturn = True
        Me.AstAccDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AstAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AstAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccDesc.Enabled = False
        Me.AstAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccDesc.Location = New System.Drawing.Point(80, 120)
        Me.AstAccDesc.MaxLength = 30
        Me.AstAccDesc.Name = "AstAccDesc"
        Me.AstAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstAccDesc.Size = New System.Drawing.Size(145, 14)
        Me.AstAccDesc.TabIndex = 11
        Me.AstAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AstAcccode
        '
        Me.AstAcccode.AcceptsReturn = True
        Me.AstAcccode.BackColor = System.Drawing.SystemColors.Window
        Me.AstAcccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAcccode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAcccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAcccode.Location = New System.Drawing.Point(233, 118)
        Me.AstAcccode.MaxLength = 0
        Me.AstAcccode.Name = "AstAcccode"
        Me.AstAcccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstAcccode.Size = New System.Drawing.Size(57, 21)
        Me.AstAcccode.TabIndex = 3
        '
        'TaxType
        '
        Me.TaxType.BackColor = System.Drawing.SystemColors.Window
        Me.TaxType.Cursor = System.Windows.Forms.Cursors.Default
        Me.TaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TaxType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TaxType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TaxType.Location = New System.Drawing.Point(136, 72)
        Me.TaxType.Name = "TaxType"
        Me.TaxType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TaxType.Size = New System.Drawing.Size(153, 21)
        Me.TaxType.TabIndex = 2
        '
        'DetailAccDesc
        '
        Me.DetailAccDesc.AcceptsReturn = True
        Me.DetailAccDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DetailAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailAccDesc.Enabled = False
        Me.DetailAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailAccDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailAccDesc.Location = New System.Drawing.Point(16, 152)
        Me.DetailAccDesc.MaxLength = 30
        Me.DetailAccDesc.Name = "DetailAccDesc"
        Me.DetailAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailAccDesc.Size = New System.Drawing.Size(209, 14)
        Me.DetailAccDesc.TabIndex = 5
        Me.DetailAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailAccCode
        '
        Me.DetailAccCode.AcceptsReturn = True
        Me.DetailAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.DetailAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailAccCode.Location = New System.Drawing.Point(233, 152)
        Me.DetailAccCode.MaxLength = 8
        Me.DetailAccCode.Name = "DetailAccCode"
        Me.DetailAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailAccCode.Size = New System.Drawing.Size(57, 21)
        Me.DetailAccCode.TabIndex = 4
        '
        'BranchDesc
        '
        Me.BranchDesc.AcceptsReturn = True
        Me.BranchDesc.BackColor = System.Drawing.SystemColors.Window
        Me.BranchDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BranchDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BranchDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BranchDesc.Location = New System.Drawing.Point(40, 40)
        Me.BranchDesc.MaxLength = 30
        Me.BranchDesc.Name = "BranchDesc"
        Me.BranchDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BranchDesc.Size = New System.Drawing.Size(250, 21)
        Me.BranchDesc.TabIndex = 1
        Me.BranchDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BranchCode
        '
        Me.BranchCode.AcceptsReturn = True
        Me.BranchCode.BackColor = System.Drawing.SystemColors.Window
        Me.BranchCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BranchCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BranchCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BranchCode.Location = New System.Drawing.Point(242, 8)
        Me.BranchCode.MaxLength = 6
        Me.BranchCode.Name = "BranchCode"
        Me.BranchCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BranchCode.Size = New System.Drawing.Size(48, 21)
        Me.BranchCode.TabIndex = 0
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(0, 104)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(376, 1)
        Me.Line2.TabIndex = 15
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 184)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(376, 1)
        Me.Line1.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(296, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = ": حساب معين"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(296, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = ": نوع "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(291, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = ": حساب تفصيل"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(296, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ": شرح شعبه"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(296, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = ": كد شعبه"
        '
        'WorkCode
        '
        Me.WorkCode.AcceptsReturn = True
        Me.WorkCode.BackColor = System.Drawing.SystemColors.Window
        Me.WorkCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.WorkCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.WorkCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WorkCode.Location = New System.Drawing.Point(178, 193)
        Me.WorkCode.MaxLength = 20
        Me.WorkCode.Name = "WorkCode"
        Me.WorkCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.WorkCode.Size = New System.Drawing.Size(111, 21)
        Me.WorkCode.TabIndex = 17
        '
        'WorkDesc
        '
        Me.WorkDesc.AcceptsReturn = True
        Me.WorkDesc.BackColor = System.Drawing.SystemColors.Window
        Me.WorkDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.WorkDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.WorkDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WorkDesc.Location = New System.Drawing.Point(6, 220)
        Me.WorkDesc.MaxLength = 200
        Me.WorkDesc.Name = "WorkDesc"
        Me.WorkDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.WorkDesc.Size = New System.Drawing.Size(283, 21)
        Me.WorkDesc.TabIndex = 18
        Me.WorkDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(289, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = ": شرح ليست"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(289, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = ": كد كارگاه"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(291, 249)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = ": آدرس "
        '
        'TxtWorkAdr
        '
        Me.TxtWorkAdr.AcceptsReturn = True
        Me.TxtWorkAdr.BackColor = System.Drawing.SystemColors.Window
        Me.TxtWorkAdr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtWorkAdr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtWorkAdr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtWorkAdr.Location = New System.Drawing.Point(7, 249)
        Me.TxtWorkAdr.MaxLength = 100
        Me.TxtWorkAdr.Name = "TxtWorkAdr"
        Me.TxtWorkAdr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtWorkAdr.Size = New System.Drawing.Size(283, 21)
        Me.TxtWorkAdr.TabIndex = 22
        Me.TxtWorkAdr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmBranchInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(376, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.TxtWorkAdr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.WorkCode)
        Me.Controls.Add(Me.WorkDesc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.AccCondition)
        Me.Controls.Add(Me.AstAccDesc)
        Me.Controls.Add(Me.AstAcccode)
        Me.Controls.Add(Me.TaxType)
        Me.Controls.Add(Me.DetailAccDesc)
        Me.Controls.Add(Me.DetailAccCode)
        Me.Controls.Add(Me.BranchDesc)
        Me.Controls.Add(Me.BranchCode)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(142, 176)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBranchInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "شعبه"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents WorkCode As System.Windows.Forms.TextBox
    Public WithEvents WorkDesc As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TxtWorkAdr As System.Windows.Forms.TextBox
#End Region
End Class
