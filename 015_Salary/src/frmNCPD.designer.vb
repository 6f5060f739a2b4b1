<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNCPD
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
	Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents FLname As System.Windows.Forms.TextBox
    Public WithEvents Amount As System.Windows.Forms.TextBox
    Public WithEvents pcode As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents yeeaar As System.Windows.Forms.TextBox
    Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents _pdtype_1 As System.Windows.Forms.RadioButton
    Public WithEvents _pdtype_0 As System.Windows.Forms.RadioButton
    Public WithEvents SSPanel1 As System.Windows.Forms.GroupBox
    Public WithEvents _Label6_1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents m_save As System.Windows.Forms.Button
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents Label6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents pdtype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNCPD))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDel = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.FLname = New System.Windows.Forms.TextBox
        Me.Amount = New System.Windows.Forms.TextBox
        Me.pcode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.PayDef = New System.Windows.Forms.ComboBox
        Me.yeeaar = New System.Windows.Forms.TextBox
        Me.Moonth = New System.Windows.Forms.ComboBox
        Me.SSPanel1 = New System.Windows.Forms.GroupBox
        Me._pdtype_1 = New System.Windows.Forms.RadioButton
        Me._pdtype_0 = New System.Windows.Forms.RadioButton
        Me._Label6_1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.m_save = New System.Windows.Forms.Button
        Me.m_exit = New System.Windows.Forms.Button
        Me.Label6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.pdtype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.DtcNcISource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SSPanel1.SuspendLayout()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pdtype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtcNcISource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(115, 215)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(73, 36)
        Me.cmdDel.TabIndex = 8
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.FLname)
        Me.Frame2.Controls.Add(Me.Amount)
        Me.Frame2.Controls.Add(Me.pcode)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 128)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(805, 81)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        '
        'FLname
        '
        Me.FLname.AcceptsReturn = True
        Me.FLname.BackColor = System.Drawing.SystemColors.Window
        Me.FLname.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FLname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FLname.Enabled = False
        Me.FLname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FLname.ForeColor = System.Drawing.Color.Blue
        Me.FLname.Location = New System.Drawing.Point(12, 11)
        Me.FLname.MaxLength = 25
        Me.FLname.Name = "FLname"
        Me.FLname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FLname.Size = New System.Drawing.Size(547, 14)
        Me.FLname.TabIndex = 10
        Me.FLname.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount
        '
        Me.Amount.AcceptsReturn = True
        Me.Amount.BackColor = System.Drawing.SystemColors.Window
        Me.Amount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Amount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Amount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Amount.Location = New System.Drawing.Point(12, 47)
        Me.Amount.MaxLength = 10
        Me.Amount.Name = "Amount"
        Me.Amount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Amount.Size = New System.Drawing.Size(727, 21)
        Me.Amount.TabIndex = 6
        Me.Amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcode
        '
        Me.pcode.AcceptsReturn = True
        Me.pcode.BackColor = System.Drawing.SystemColors.Window
        Me.pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pcode.Location = New System.Drawing.Point(620, 11)
        Me.pcode.MaxLength = 8
        Me.pcode.Name = "pcode"
        Me.pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pcode.Size = New System.Drawing.Size(119, 21)
        Me.pcode.TabIndex = 5
        Me.pcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(746, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = ": پرسنل"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(751, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(34, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = ": مبلغ"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.PayDef)
        Me.Frame1.Controls.Add(Me.yeeaar)
        Me.Frame1.Controls.Add(Me.Moonth)
        Me.Frame1.Controls.Add(Me.SSPanel1)
        Me.Frame1.Controls.Add(Me._Label6_1)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(805, 128)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = False
        '
        'PayDef
        '
        Me.PayDef.DisplayMember = "PDDesc"
        Me.PayDef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.PayDef.FormattingEnabled = True
        Me.PayDef.Location = New System.Drawing.Point(12, 98)
        Me.PayDef.Name = "PayDef"
        Me.PayDef.Size = New System.Drawing.Size(734, 21)
        Me.PayDef.TabIndex = 20
        Me.PayDef.ValueMember = "PDCode"
        '
        'yeeaar
        '
        Me.yeeaar.AcceptsReturn = True
        Me.yeeaar.BackColor = System.Drawing.SystemColors.Window
        Me.yeeaar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.yeeaar.Enabled = False
        Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.yeeaar.Location = New System.Drawing.Point(675, 11)
        Me.yeeaar.MaxLength = 0
        Me.yeeaar.Name = "yeeaar"
        Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.yeeaar.Size = New System.Drawing.Size(71, 14)
        Me.yeeaar.TabIndex = 0
        Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(416, 11)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Moonth.Size = New System.Drawing.Size(191, 21)
        Me.Moonth.TabIndex = 1
        '
        'SSPanel1
        '
        Me.SSPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.SSPanel1.Controls.Add(Me._pdtype_1)
        Me.SSPanel1.Controls.Add(Me._pdtype_0)
        Me.SSPanel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSPanel1.Location = New System.Drawing.Point(12, 38)
        Me.SSPanel1.Name = "SSPanel1"
        Me.SSPanel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSPanel1.Size = New System.Drawing.Size(734, 40)
        Me.SSPanel1.TabIndex = 18
        Me.SSPanel1.TabStop = False
        '
        '_pdtype_1
        '
        Me._pdtype_1.BackColor = System.Drawing.SystemColors.Control
        Me._pdtype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._pdtype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._pdtype_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._pdtype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pdtype.SetIndex(Me._pdtype_1, CType(1, Short))
        Me._pdtype_1.Location = New System.Drawing.Point(20, 5)
        Me._pdtype_1.Name = "_pdtype_1"
        Me._pdtype_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pdtype_1.Size = New System.Drawing.Size(64, 22)
        Me._pdtype_1.TabIndex = 3
        Me._pdtype_1.TabStop = True
        Me._pdtype_1.Text = "كسور"
        Me._pdtype_1.UseVisualStyleBackColor = False
        '
        '_pdtype_0
        '
        Me._pdtype_0.BackColor = System.Drawing.SystemColors.Control
        Me._pdtype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._pdtype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._pdtype_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._pdtype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pdtype.SetIndex(Me._pdtype_0, CType(0, Short))
        Me._pdtype_0.Location = New System.Drawing.Point(90, 6)
        Me._pdtype_0.Name = "_pdtype_0"
        Me._pdtype_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pdtype_0.Size = New System.Drawing.Size(53, 21)
        Me._pdtype_0.TabIndex = 2
        Me._pdtype_0.TabStop = True
        Me._pdtype_0.Text = "مزايا"
        Me._pdtype_0.UseVisualStyleBackColor = False
        '
        '_Label6_1
        '
        Me._Label6_1.AutoSize = True
        Me._Label6_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_1, CType(1, Short))
        Me._Label6_1.Location = New System.Drawing.Point(752, 45)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_1.Size = New System.Drawing.Size(33, 16)
        Me._Label6_1.TabIndex = 19
        Me._Label6_1.Text = ": نوع"
        Me._Label6_1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(751, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = ": پرداخت"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(617, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(28, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = ": ماه"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(752, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = ": سال"
        '
        'm_save
        '
        Me.m_save.BackColor = System.Drawing.SystemColors.Control
        Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_save.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
        Me.m_save.Location = New System.Drawing.Point(219, 215)
        Me.m_save.Name = "m_save"
        Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_save.Size = New System.Drawing.Size(73, 36)
        Me.m_save.TabIndex = 7
        Me.m_save.TabStop = False
        Me.m_save.Text = "ثبت"
        Me.m_save.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_save.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(8, 215)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(73, 36)
        Me.m_exit.TabIndex = 9
        Me.m_exit.Text = "خروج"
        Me.m_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'frmNCPD
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 263)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.m_save)
        Me.Controls.Add(Me.m_exit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(138, 123)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNCPD"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " مزاياي غيرمستمر"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.SSPanel1.ResumeLayout(False)
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pdtype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtcNcISource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PayDef As System.Windows.Forms.ComboBox
    Friend WithEvents DtcNcISource As System.Windows.Forms.BindingSource
#End Region 
End Class
