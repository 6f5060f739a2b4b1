<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStandardFee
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
	Public WithEvents txtPreStandardFee As System.Windows.Forms.TextBox
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents txtStandardFee As System.Windows.Forms.TextBox
	Public WithEvents txtShareFee As System.Windows.Forms.TextBox
	Public WithEvents txtOverFee As System.Windows.Forms.TextBox
	Public WithEvents txtMatFee As System.Windows.Forms.TextBox
	Public WithEvents mskDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents _SkinlblLabels_1 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_2 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_6 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_3 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_4 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_0 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_7 As System.Windows.Forms.Label
	Public WithEvents _SkinlblLabels_5 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents SkinlblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtPreStandardFee = New System.Windows.Forms.TextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtStandardFee = New System.Windows.Forms.TextBox()
        Me.txtShareFee = New System.Windows.Forms.TextBox()
        Me.txtOverFee = New System.Windows.Forms.TextBox()
        Me.txtMatFee = New System.Windows.Forms.TextBox()
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me._SkinlblLabels_1 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_2 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_6 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_3 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_4 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_0 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_7 = New System.Windows.Forms.Label()
        Me._SkinlblLabels_5 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.SkinlblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.SkinlblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPreStandardFee
        '
        Me.txtPreStandardFee.AcceptsReturn = True
        Me.txtPreStandardFee.BackColor = System.Drawing.SystemColors.Window
        Me.txtPreStandardFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreStandardFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPreStandardFee.Enabled = False
        Me.txtPreStandardFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPreStandardFee.Location = New System.Drawing.Point(8, 104)
        Me.txtPreStandardFee.MaxLength = 0
        Me.txtPreStandardFee.Name = "txtPreStandardFee"
        Me.txtPreStandardFee.ReadOnly = True
        Me.txtPreStandardFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPreStandardFee.Size = New System.Drawing.Size(121, 21)
        Me.txtPreStandardFee.TabIndex = 8
        Me.txtPreStandardFee.TabStop = False
        Me.txtPreStandardFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(264, 2)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.ReadOnly = True
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancYear.Size = New System.Drawing.Size(81, 21)
        Me.txtFinancYear.TabIndex = 0
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(64, 128)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(97, 25)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(264, 128)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(97, 25)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "ثبت"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Enabled = False
        Me.txtGoodName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodName.Location = New System.Drawing.Point(8, 32)
        Me.txtGoodName.MaxLength = 0
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.ReadOnly = True
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodName.Size = New System.Drawing.Size(225, 21)
        Me.txtGoodName.TabIndex = 3
        Me.txtGoodName.TabStop = False
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtGoodCode.Location = New System.Drawing.Point(232, 32)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(121, 21)
        Me.txtGoodCode.TabIndex = 2
        '
        'txtStandardFee
        '
        Me.txtStandardFee.AcceptsReturn = True
        Me.txtStandardFee.BackColor = System.Drawing.SystemColors.Window
        Me.txtStandardFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStandardFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStandardFee.Enabled = False
        Me.txtStandardFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStandardFee.Location = New System.Drawing.Point(8, 80)
        Me.txtStandardFee.MaxLength = 0
        Me.txtStandardFee.Name = "txtStandardFee"
        Me.txtStandardFee.ReadOnly = True
        Me.txtStandardFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStandardFee.Size = New System.Drawing.Size(121, 21)
        Me.txtStandardFee.TabIndex = 7
        Me.txtStandardFee.TabStop = False
        Me.txtStandardFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtShareFee
        '
        Me.txtShareFee.AcceptsReturn = True
        Me.txtShareFee.BackColor = System.Drawing.SystemColors.Window
        Me.txtShareFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShareFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShareFee.Enabled = False
        Me.txtShareFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShareFee.Location = New System.Drawing.Point(8, 56)
        Me.txtShareFee.MaxLength = 0
        Me.txtShareFee.Name = "txtShareFee"
        Me.txtShareFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShareFee.Size = New System.Drawing.Size(121, 21)
        Me.txtShareFee.TabIndex = 5
        Me.txtShareFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOverFee
        '
        Me.txtOverFee.AcceptsReturn = True
        Me.txtOverFee.BackColor = System.Drawing.SystemColors.Window
        Me.txtOverFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOverFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOverFee.Enabled = False
        Me.txtOverFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOverFee.Location = New System.Drawing.Point(232, 80)
        Me.txtOverFee.MaxLength = 0
        Me.txtOverFee.Name = "txtOverFee"
        Me.txtOverFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOverFee.Size = New System.Drawing.Size(121, 21)
        Me.txtOverFee.TabIndex = 6
        Me.txtOverFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMatFee
        '
        Me.txtMatFee.AcceptsReturn = True
        Me.txtMatFee.BackColor = System.Drawing.SystemColors.Window
        Me.txtMatFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMatFee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMatFee.Enabled = False
        Me.txtMatFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMatFee.Location = New System.Drawing.Point(232, 56)
        Me.txtMatFee.MaxLength = 0
        Me.txtMatFee.Name = "txtMatFee"
        Me.txtMatFee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMatFee.Size = New System.Drawing.Size(121, 21)
        Me.txtMatFee.TabIndex = 4
        Me.txtMatFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mskDate
        '
        Me.mskDate.AllowPromptAsInput = False
        Me.mskDate.Location = New System.Drawing.Point(36, 1)
        Me.mskDate.Mask = "####/##/##"
        Me.mskDate.Name = "mskDate"
        Me.mskDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskDate.Size = New System.Drawing.Size(87, 21)
        Me.mskDate.TabIndex = 1
        Me.mskDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        '_SkinlblLabels_1
        '
        Me._SkinlblLabels_1.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_1, CType(1, Short))
        Me._SkinlblLabels_1.Location = New System.Drawing.Point(136, 84)
        Me._SkinlblLabels_1.Name = "_SkinlblLabels_1"
        Me._SkinlblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_1.Size = New System.Drawing.Size(77, 17)
        Me._SkinlblLabels_1.TabIndex = 18
        Me._SkinlblLabels_1.Text = "نرخ استاندارد"
        '
        '_SkinlblLabels_2
        '
        Me._SkinlblLabels_2.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_2, CType(2, Short))
        Me._SkinlblLabels_2.Location = New System.Drawing.Point(132, 56)
        Me._SkinlblLabels_2.Name = "_SkinlblLabels_2"
        Me._SkinlblLabels_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_2.Size = New System.Drawing.Size(94, 17)
        Me._SkinlblLabels_2.TabIndex = 17
        Me._SkinlblLabels_2.Text = "سهم دستمزد"
        Me._SkinlblLabels_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_SkinlblLabels_6
        '
        Me._SkinlblLabels_6.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SkinlblLabels_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_6, CType(6, Short))
        Me._SkinlblLabels_6.Location = New System.Drawing.Point(176, 104)
        Me._SkinlblLabels_6.Name = "_SkinlblLabels_6"
        Me._SkinlblLabels_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_6.Size = New System.Drawing.Size(173, 13)
        Me._SkinlblLabels_6.TabIndex = 16
        Me._SkinlblLabels_6.Text = "آخرين نرخ استاندارد اعمال شده"
        Me._SkinlblLabels_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_SkinlblLabels_3
        '
        Me._SkinlblLabels_3.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_3, CType(3, Short))
        Me._SkinlblLabels_3.Location = New System.Drawing.Point(364, 84)
        Me._SkinlblLabels_3.Name = "_SkinlblLabels_3"
        Me._SkinlblLabels_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_3.Size = New System.Drawing.Size(65, 13)
        Me._SkinlblLabels_3.TabIndex = 15
        Me._SkinlblLabels_3.Text = "سهم سربار"
        '
        '_SkinlblLabels_4
        '
        Me._SkinlblLabels_4.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_4, CType(4, Short))
        Me._SkinlblLabels_4.Location = New System.Drawing.Point(364, 60)
        Me._SkinlblLabels_4.Name = "_SkinlblLabels_4"
        Me._SkinlblLabels_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_4.Size = New System.Drawing.Size(69, 13)
        Me._SkinlblLabels_4.TabIndex = 14
        Me._SkinlblLabels_4.Text = "سهم مواد"
        '
        '_SkinlblLabels_0
        '
        Me._SkinlblLabels_0.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_0, CType(0, Short))
        Me._SkinlblLabels_0.Location = New System.Drawing.Point(364, 36)
        Me._SkinlblLabels_0.Name = "_SkinlblLabels_0"
        Me._SkinlblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_0.Size = New System.Drawing.Size(65, 17)
        Me._SkinlblLabels_0.TabIndex = 13
        Me._SkinlblLabels_0.Text = "كد كالا"
        '
        '_SkinlblLabels_7
        '
        Me._SkinlblLabels_7.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_7, CType(7, Short))
        Me._SkinlblLabels_7.Location = New System.Drawing.Point(136, 4)
        Me._SkinlblLabels_7.Name = "_SkinlblLabels_7"
        Me._SkinlblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_7.Size = New System.Drawing.Size(77, 17)
        Me._SkinlblLabels_7.TabIndex = 12
        Me._SkinlblLabels_7.Text = "تاريخ ارزيابي"
        '
        '_SkinlblLabels_5
        '
        Me._SkinlblLabels_5.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblLabels_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblLabels_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblLabels.SetIndex(Me._SkinlblLabels_5, CType(5, Short))
        Me._SkinlblLabels_5.Location = New System.Drawing.Point(356, 4)
        Me._SkinlblLabels_5.Name = "_SkinlblLabels_5"
        Me._SkinlblLabels_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblLabels_5.Size = New System.Drawing.Size(57, 13)
        Me._SkinlblLabels_5.TabIndex = 11
        Me._SkinlblLabels_5.Text = "سال مالي"
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(0, 24)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(432, 1)
        Me.Line2.TabIndex = 19
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 125)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(432, 1)
        Me.Line1.TabIndex = 20
        '
        'frmStandardFee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(435, 160)
        Me.Controls.Add(Me.txtPreStandardFee)
        Me.Controls.Add(Me.txtFinancYear)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtGoodName)
        Me.Controls.Add(Me.txtGoodCode)
        Me.Controls.Add(Me.txtStandardFee)
        Me.Controls.Add(Me.txtShareFee)
        Me.Controls.Add(Me.txtOverFee)
        Me.Controls.Add(Me.txtMatFee)
        Me.Controls.Add(Me.mskDate)
        Me.Controls.Add(Me._SkinlblLabels_1)
        Me.Controls.Add(Me._SkinlblLabels_2)
        Me.Controls.Add(Me._SkinlblLabels_6)
        Me.Controls.Add(Me._SkinlblLabels_3)
        Me.Controls.Add(Me._SkinlblLabels_4)
        Me.Controls.Add(Me._SkinlblLabels_0)
        Me.Controls.Add(Me._SkinlblLabels_7)
        Me.Controls.Add(Me._SkinlblLabels_5)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStandardFee"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "نرخ استاندارد"
        CType(Me.SkinlblLabels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
