<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreatePatition
	Inherits DevExpress.XtraEditors.XtraForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.Cmdok = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'Cmdok
		'
		Me.Cmdok.Location = New System.Drawing.Point(66, 43)
		Me.Cmdok.Name = "Cmdok"
		Me.Cmdok.Size = New System.Drawing.Size(108, 40)
		Me.Cmdok.TabIndex = 0
		Me.Cmdok.Text = "اجرا"
		Me.Cmdok.UseVisualStyleBackColor = True
		'
		'frmCreatePatition
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(232, 95)
		Me.Controls.Add(Me.Cmdok)
		Me.Name = "frmCreatePatition"
		Me.Text = "frmCreatePatition"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Cmdok As System.Windows.Forms.Button
End Class
