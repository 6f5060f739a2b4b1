<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvVerify_time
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
	Public WithEvents exitbutton As System.Windows.Forms.Button
	Public WithEvents Month_Renamed As System.Windows.Forms.ComboBox
	Public WithEvents Financyear As System.Windows.Forms.TextBox
	Public WithEvents mseToDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents okbutton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvVerify_time))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.exitbutton = New System.Windows.Forms.Button
Me.okbutton = New System.Windows.Forms.Button
Me.Frame2 = New System.Windows.Forms.GroupBox
Me.DataCombo1 = New System.Windows.Forms.ComboBox
Me.Month_Renamed = New System.Windows.Forms.ComboBox
Me.Financyear = New System.Windows.Forms.TextBox
Me.mseToDate = New System.Windows.Forms.MaskedTextBox
Me.Label4 = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Frame2.SuspendLayout()
Me.SuspendLayout()
'
'exitbutton
'
Me.exitbutton.BackColor = System.Drawing.SystemColors.Control
Me.exitbutton.Cursor = System.Windows.Forms.Cursors.Default
Me.exitbutton.ForeColor = System.Drawing.SystemColors.ControlText
Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
Me.exitbutton.Location = New System.Drawing.Point(9, 80)
Me.exitbutton.Name = "exitbutton"
Me.exitbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.exitbutton.Size = New System.Drawing.Size(81, 30)
Me.exitbutton.TabIndex = 5
Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.exitbutton, "خروج")
Me.exitbutton.UseVisualStyleBackColor = False
'
'okbutton
'
Me.okbutton.BackColor = System.Drawing.SystemColors.Control
Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
Me.okbutton.Location = New System.Drawing.Point(96, 80)
Me.okbutton.Name = "okbutton"
Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.okbutton.Size = New System.Drawing.Size(81, 30)
Me.okbutton.TabIndex = 4
Me.okbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.okbutton, "ثبت")
Me.okbutton.UseVisualStyleBackColor = False
'
'Frame2
'
Me.Frame2.BackColor = System.Drawing.Color.Transparent
Me.Frame2.Controls.Add(Me.DataCombo1)
Me.Frame2.Controls.Add(Me.Month_Renamed)
Me.Frame2.Controls.Add(Me.Financyear)
Me.Frame2.Controls.Add(Me.mseToDate)
Me.Frame2.Controls.Add(Me.Label4)
Me.Frame2.Controls.Add(Me.Label3)
Me.Frame2.Controls.Add(Me.Label2)
Me.Frame2.Controls.Add(Me.Label1)
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(0, 0)
Me.Frame2.Name = "Frame2"
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame2.Size = New System.Drawing.Size(401, 73)
Me.Frame2.TabIndex = 6
Me.Frame2.TabStop = False
'
'DataCombo1
'
Me.DataCombo1.DisplayMember = "InvName"
Me.DataCombo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.DataCombo1.FormattingEnabled = True
Me.DataCombo1.Location = New System.Drawing.Point(145, 41)
Me.DataCombo1.Name = "DataCombo1"
Me.DataCombo1.Size = New System.Drawing.Size(174, 21)
Me.DataCombo1.TabIndex = 11
Me.DataCombo1.ValueMember = "InvCode"
'
'Month_Renamed
'
Me.Month_Renamed.BackColor = System.Drawing.SystemColors.Info
Me.Month_Renamed.Cursor = System.Windows.Forms.Cursors.Default
Me.Month_Renamed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.Month_Renamed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Month_Renamed.ForeColor = System.Drawing.SystemColors.WindowText
Me.Month_Renamed.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
Me.Month_Renamed.Location = New System.Drawing.Point(9, 13)
Me.Month_Renamed.Name = "Month_Renamed"
Me.Month_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Month_Renamed.Size = New System.Drawing.Size(85, 21)
Me.Month_Renamed.TabIndex = 1
'
'Financyear
'
Me.Financyear.AcceptsReturn = True
Me.Financyear.BackColor = System.Drawing.SystemColors.Menu
Me.Financyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Financyear.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Financyear.Enabled = False
Me.Financyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Financyear.ForeColor = System.Drawing.SystemColors.WindowText
Me.Financyear.Location = New System.Drawing.Point(269, 14)
Me.Financyear.MaxLength = 0
Me.Financyear.Name = "Financyear"
Me.Financyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Financyear.Size = New System.Drawing.Size(48, 21)
Me.Financyear.TabIndex = 0
Me.Financyear.TabStop = False
Me.Financyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'mseToDate
'
Me.mseToDate.AllowPromptAsInput = False
Me.mseToDate.BackColor = System.Drawing.SystemColors.Info
Me.mseToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.mseToDate.Location = New System.Drawing.Point(9, 41)
Me.mseToDate.Mask = "####/##/##"
Me.mseToDate.Name = "mseToDate"
Me.mseToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.mseToDate.Size = New System.Drawing.Size(86, 21)
Me.mseToDate.TabIndex = 3
Me.mseToDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
'
'Label4
'
Me.Label4.BackColor = System.Drawing.Color.Transparent
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(331, 44)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label4.Size = New System.Drawing.Size(54, 13)
Me.Label4.TabIndex = 10
Me.Label4.Text = "انبار:"
Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label3
'
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(96, 44)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label3.Size = New System.Drawing.Size(43, 17)
Me.Label3.TabIndex = 9
Me.Label3.Text = " تاريخ:"
Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(96, 16)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label2.Size = New System.Drawing.Size(31, 17)
Me.Label2.TabIndex = 8
Me.Label2.Text = "ماه:"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(323, 16)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label1.Size = New System.Drawing.Size(72, 17)
Me.Label1.TabIndex = 7
Me.Label1.Text = "سال مالي:"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'frmInvVerify_time
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(401, 118)
Me.Controls.Add(Me.exitbutton)
Me.Controls.Add(Me.Frame2)
Me.Controls.Add(Me.okbutton)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmInvVerify_time"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "زمان شروع انبار گرداني"
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout()
Me.ResumeLayout(False)

End Sub
	Friend WithEvents DataCombo1 As System.Windows.Forms.ComboBox
#End Region 
End Class
