<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepEdit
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
    Public WithEvents txtJobCode As System.Windows.Forms.TextBox
    Public WithEvents txtJobDesc As System.Windows.Forms.TextBox
    Public WithEvents MName As System.Windows.Forms.TextBox
	Public WithEvents MPcode As System.Windows.Forms.TextBox
    Public WithEvents txtParent As System.Windows.Forms.TextBox
    Public WithEvents DepCode As System.Windows.Forms.TextBox
    Public WithEvents DepDesc As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepEdit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.txtJobCode = New System.Windows.Forms.TextBox()
        Me.txtJobDesc = New System.Windows.Forms.TextBox()
        Me.MName = New System.Windows.Forms.TextBox()
        Me.MPcode = New System.Windows.Forms.TextBox()
        Me.txtParent = New System.Windows.Forms.TextBox()
        Me.DepCode = New System.Windows.Forms.TextBox()
        Me.DepDesc = New System.Windows.Forms.TextBox()
        Me.Line3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDetailDesc = New System.Windows.Forms.TextBox()
        Me.TxtDetailCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(10, 237)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(52, 33)
        Me.cmdCancel.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(68, 237)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(52, 33)
        Me.cmdOk.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'txtJobCode
        '
        Me.txtJobCode.AcceptsReturn = True
        Me.txtJobCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtJobCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJobCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtJobCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJobCode.Location = New System.Drawing.Point(184, 120)
        Me.txtJobCode.MaxLength = 8
        Me.txtJobCode.Name = "txtJobCode"
        Me.txtJobCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJobCode.Size = New System.Drawing.Size(75, 21)
        Me.txtJobCode.TabIndex = 2
        '
        'txtJobDesc
        '
        Me.txtJobDesc.AcceptsReturn = True
        Me.txtJobDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtJobDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJobDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtJobDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJobDesc.Location = New System.Drawing.Point(1, 120)
        Me.txtJobDesc.MaxLength = 30
        Me.txtJobDesc.Name = "txtJobDesc"
        Me.txtJobDesc.ReadOnly = True
        Me.txtJobDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJobDesc.Size = New System.Drawing.Size(182, 20)
        Me.txtJobDesc.TabIndex = 12
        Me.txtJobDesc.TabStop = False
        Me.txtJobDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MName
        '
        Me.MName.AcceptsReturn = True
        Me.MName.BackColor = System.Drawing.SystemColors.Menu
        Me.MName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MName.Location = New System.Drawing.Point(1, 152)
        Me.MName.MaxLength = 30
        Me.MName.Name = "MName"
        Me.MName.ReadOnly = True
        Me.MName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MName.Size = New System.Drawing.Size(182, 22)
        Me.MName.TabIndex = 5
        Me.MName.TabStop = False
        Me.MName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MPcode
        '
        Me.MPcode.AcceptsReturn = True
        Me.MPcode.BackColor = System.Drawing.SystemColors.Window
        Me.MPcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MPcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MPcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MPcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MPcode.Location = New System.Drawing.Point(184, 152)
        Me.MPcode.MaxLength = 8
        Me.MPcode.Name = "MPcode"
        Me.MPcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MPcode.Size = New System.Drawing.Size(75, 21)
        Me.MPcode.TabIndex = 3
        '
        'txtParent
        '
        Me.txtParent.AcceptsReturn = True
        Me.txtParent.BackColor = System.Drawing.SystemColors.Menu
        Me.txtParent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParent.Enabled = False
        Me.txtParent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtParent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParent.Location = New System.Drawing.Point(1, 88)
        Me.txtParent.MaxLength = 30
        Me.txtParent.Name = "txtParent"
        Me.txtParent.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtParent.Size = New System.Drawing.Size(258, 21)
        Me.txtParent.TabIndex = 4
        Me.txtParent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DepCode
        '
        Me.DepCode.AcceptsReturn = True
        Me.DepCode.BackColor = System.Drawing.SystemColors.Window
        Me.DepCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DepCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DepCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DepCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DepCode.Location = New System.Drawing.Point(128, 6)
        Me.DepCode.MaxLength = 6
        Me.DepCode.Name = "DepCode"
        Me.DepCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DepCode.Size = New System.Drawing.Size(131, 21)
        Me.DepCode.TabIndex = 0
        '
        'DepDesc
        '
        Me.DepDesc.AcceptsReturn = True
        Me.DepDesc.BackColor = System.Drawing.SystemColors.Window
        Me.DepDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DepDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DepDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DepDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DepDesc.Location = New System.Drawing.Point(10, 33)
        Me.DepDesc.MaxLength = 30
        Me.DepDesc.Name = "DepDesc"
        Me.DepDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DepDesc.Size = New System.Drawing.Size(249, 21)
        Me.DepDesc.TabIndex = 1
        Me.DepDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(0, 72)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(378, 1)
        Me.Line3.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(264, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "شغل :"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 227)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(377, 1)
        Me.Line1.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(264, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "كد پرسنلي مدير :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(264, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "واحد مافوق : "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(265, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = ": شرح"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(266, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = ":   كد"
        '
        'TxtDetailDesc
        '
        Me.TxtDetailDesc.AcceptsReturn = True
        Me.TxtDetailDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.TxtDetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDetailDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDetailDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDetailDesc.Location = New System.Drawing.Point(1, 183)
        Me.TxtDetailDesc.MaxLength = 30
        Me.TxtDetailDesc.Name = "TxtDetailDesc"
        Me.TxtDetailDesc.ReadOnly = True
        Me.TxtDetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDetailDesc.Size = New System.Drawing.Size(182, 22)
        Me.TxtDetailDesc.TabIndex = 17
        Me.TxtDetailDesc.TabStop = False
        Me.TxtDetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDetailCode
        '
        Me.TxtDetailCode.AcceptsReturn = True
        Me.TxtDetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDetailCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDetailCode.Location = New System.Drawing.Point(184, 183)
        Me.TxtDetailCode.MaxLength = 8
        Me.TxtDetailCode.Name = "TxtDetailCode"
        Me.TxtDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDetailCode.Size = New System.Drawing.Size(75, 21)
        Me.TxtDetailCode.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(264, 187)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "كد مرکز هزینه :"
        '
        'frmDepEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(377, 276)
        Me.ControlBox = False
        Me.Controls.Add(Me.TxtDetailDesc)
        Me.Controls.Add(Me.TxtDetailCode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtJobCode)
        Me.Controls.Add(Me.txtJobDesc)
        Me.Controls.Add(Me.MName)
        Me.Controls.Add(Me.MPcode)
        Me.Controls.Add(Me.txtParent)
        Me.Controls.Add(Me.DepCode)
        Me.Controls.Add(Me.DepDesc)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(170, 208)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDepEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " اطلاعات واحد"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TxtDetailDesc As System.Windows.Forms.TextBox
    Public WithEvents TxtDetailCode As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
#End Region 
End Class
