<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetailAcc
	Inherits System.Windows.Forms.Form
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
	Public WithEvents txtDetailClass As System.Windows.Forms.TextBox
	Public WithEvents DetailAccCode As System.Windows.Forms.TextBox
	Public WithEvents groupCode As System.Windows.Forms.TextBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetailAcc))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdOk = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.DetailAccDesc = New System.Windows.Forms.TextBox()
		Me.cmbClassCode = New System.Windows.Forms.ComboBox()
		Me.cmbGroupCode = New System.Windows.Forms.ComboBox()
		Me.dcbArz = New System.Windows.Forms.ComboBox()
		Me.txtDetailClass = New System.Windows.Forms.TextBox()
		Me.DetailAccCode = New System.Windows.Forms.TextBox()
		Me.groupCode = New System.Windows.Forms.TextBox()
		Me.Check1 = New System.Windows.Forms.CheckBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.ad = New System.Windows.Forms.BindingSource(Me.components)
		Me.Frame1.SuspendLayout()
		CType(Me.ad, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
		Me.cmdCancel.Location = New System.Drawing.Point(7, 200)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(70, 34)
		Me.cmdCancel.TabIndex = 6
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdOk
		'
		Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
		Me.cmdOk.Location = New System.Drawing.Point(99, 200)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(70, 34)
		Me.cmdOk.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
		Me.cmdOk.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.DetailAccDesc)
		Me.Frame1.Controls.Add(Me.cmbClassCode)
		Me.Frame1.Controls.Add(Me.cmbGroupCode)
		Me.Frame1.Controls.Add(Me.dcbArz)
		Me.Frame1.Controls.Add(Me.txtDetailClass)
		Me.Frame1.Controls.Add(Me.DetailAccCode)
		Me.Frame1.Controls.Add(Me.groupCode)
		Me.Frame1.Controls.Add(Me.Check1)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(5, 12)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(371, 180)
		Me.Frame1.TabIndex = 10
		Me.Frame1.TabStop = False
		'
		'DetailAccDesc
		'
		Me.DetailAccDesc.Location = New System.Drawing.Point(9, 46)
		Me.DetailAccDesc.Name = "DetailAccDesc"
		Me.DetailAccDesc.Size = New System.Drawing.Size(245, 22)
		Me.DetailAccDesc.TabIndex = 18
		'
		'cmbClassCode
		'
		Me.cmbClassCode.DisplayMember = "classdesc"
		Me.cmbClassCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmbClassCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmbClassCode.FormattingEnabled = True
		Me.cmbClassCode.Location = New System.Drawing.Point(9, 73)
		Me.cmbClassCode.Name = "cmbClassCode"
		Me.cmbClassCode.Size = New System.Drawing.Size(175, 22)
		Me.cmbClassCode.TabIndex = 17
		Me.cmbClassCode.ValueMember = "classcode"
		'
		'cmbGroupCode
		'
		Me.cmbGroupCode.DisplayMember = "groupname"
		Me.cmbGroupCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmbGroupCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmbGroupCode.FormattingEnabled = True
		Me.cmbGroupCode.Location = New System.Drawing.Point(9, 97)
		Me.cmbGroupCode.Name = "cmbGroupCode"
		Me.cmbGroupCode.Size = New System.Drawing.Size(175, 22)
		Me.cmbGroupCode.TabIndex = 16
		Me.cmbGroupCode.ValueMember = "groupcode"
		'
		'dcbArz
		'
		Me.dcbArz.DisplayMember = "AName"
		Me.dcbArz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.dcbArz.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.dcbArz.FormattingEnabled = True
		Me.dcbArz.Location = New System.Drawing.Point(8, 134)
		Me.dcbArz.Name = "dcbArz"
		Me.dcbArz.Size = New System.Drawing.Size(246, 22)
		Me.dcbArz.TabIndex = 15
		Me.dcbArz.ValueMember = "ACode"
		Me.dcbArz.Visible = False
		'
		'txtDetailClass
		'
		Me.txtDetailClass.AcceptsReturn = True
		Me.txtDetailClass.BackColor = System.Drawing.SystemColors.Window
		Me.txtDetailClass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDetailClass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDetailClass.Location = New System.Drawing.Point(190, 73)
		Me.txtDetailClass.MaxLength = 0
		Me.txtDetailClass.Name = "txtDetailClass"
		Me.txtDetailClass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtDetailClass.Size = New System.Drawing.Size(65, 22)
		Me.txtDetailClass.TabIndex = 3
		Me.txtDetailClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DetailAccCode
		'
		Me.DetailAccCode.AcceptsReturn = True
		Me.DetailAccCode.BackColor = System.Drawing.SystemColors.Window
		Me.DetailAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailAccCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DetailAccCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DetailAccCode.Location = New System.Drawing.Point(175, 19)
		Me.DetailAccCode.MaxLength = 8
		Me.DetailAccCode.Name = "DetailAccCode"
		Me.DetailAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailAccCode.Size = New System.Drawing.Size(80, 22)
		Me.DetailAccCode.TabIndex = 1
		'
		'groupCode
		'
		Me.groupCode.AcceptsReturn = True
		Me.groupCode.BackColor = System.Drawing.SystemColors.Window
		Me.groupCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.groupCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.groupCode.Location = New System.Drawing.Point(190, 97)
		Me.groupCode.MaxLength = 0
		Me.groupCode.Name = "groupCode"
		Me.groupCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.groupCode.Size = New System.Drawing.Size(65, 22)
		Me.groupCode.TabIndex = 4
		Me.groupCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Check1
		'
		Me.Check1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Check1.BackColor = System.Drawing.SystemColors.Control
		Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check1.Location = New System.Drawing.Point(260, 137)
		Me.Check1.Name = "Check1"
		Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Check1.Size = New System.Drawing.Size(50, 17)
		Me.Check1.TabIndex = 9
		Me.Check1.Text = "ارزي"
		Me.Check1.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(256, 76)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(72, 14)
		Me.Label4.TabIndex = 14
		Me.Label4.Text = "طبقه تفصيل :"
		'
		'Label1
		'
		Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(259, 23)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(102, 18)
		Me.Label1.TabIndex = 13
		Me.Label1.Text = ":  كد حساب تفصيل"
		'
		'Label2
		'
		Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(259, 46)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(111, 17)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = ":  شرح حساب تفصيل"
		'
		'Label3
		'
		Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(259, 100)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(70, 14)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "گروه  تفصيل :"
		'
		'frmDetailAcc
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(378, 246)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(138, 246)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDetailAcc"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "معرفي حساب تفصيل"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.ad, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cmbClassCode As System.Windows.Forms.ComboBox
	Friend WithEvents cmbGroupCode As System.Windows.Forms.ComboBox
	Friend WithEvents dcbArz As System.Windows.Forms.ComboBox
	Friend WithEvents ad As System.Windows.Forms.BindingSource
    Friend WithEvents DetailAccDesc As TextBox
#End Region
End Class
