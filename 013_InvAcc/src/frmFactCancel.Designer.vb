<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactCancel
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
	Public WithEvents mseCancelDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents txtCancelDesc As System.Windows.Forms.TextBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactCancel))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.mseCancelDate = New System.Windows.Forms.MaskedTextBox()
		Me.txtCancelDesc = New System.Windows.Forms.TextBox()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.Line1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		Me.mseCancelDate.AllowPromptAsInput = False
		Me.mseCancelDate.Location = New System.Drawing.Point(230, 8)
		Me.mseCancelDate.Mask = "####/##/##"
		Me.mseCancelDate.Name = "mseCancelDate"
		Me.mseCancelDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mseCancelDate.Size = New System.Drawing.Size(89, 21)
		Me.mseCancelDate.TabIndex = 0
		Me.mseCancelDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.txtCancelDesc.AcceptsReturn = True
		Me.txtCancelDesc.BackColor = System.Drawing.SystemColors.Window
		Me.txtCancelDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtCancelDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCancelDesc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCancelDesc.Location = New System.Drawing.Point(6, 32)
		Me.txtCancelDesc.MaxLength = 100
		Me.txtCancelDesc.Name = "txtCancelDesc"
		Me.txtCancelDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtCancelDesc.Size = New System.Drawing.Size(313, 21)
		Me.txtCancelDesc.TabIndex = 1
		Me.txtCancelDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdExit.Location = New System.Drawing.Point(72, 80)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(77, 25)
		Me.cmdExit.TabIndex = 4
		Me.cmdExit.Text = "صرفنظر"
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
		Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdCancel.Location = New System.Drawing.Point(256, 80)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(85, 25)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "ابطال"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(0, 72)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(400, 1)
		Me.Line1.TabIndex = 5
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(326, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(38, 13)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "تاريخ : "
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(326, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(64, 13)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "شرح ابطال :"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(397, 109)
		Me.Controls.Add(mseCancelDate)
		Me.Controls.Add(txtCancelDesc)
		Me.Controls.Add(cmdExit)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(Line1)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmFactCancel"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ابطال صورتحساب "
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
