<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAccFinYear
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
	Public WithEvents EDocNo As System.Windows.Forms.TextBox
	Public WithEvents SDocNo As System.Windows.Forms.TextBox
	Public WithEvents closeDocNo As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents startDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents endDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccFinYear))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EDocNo = New System.Windows.Forms.TextBox()
        Me.SDocNo = New System.Windows.Forms.TextBox()
        Me.closeDocNo = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.startDate = New System.Windows.Forms.MaskedTextBox()
        Me.endDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dcmFinancYear = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'EDocNo
        '
        Me.EDocNo.AcceptsReturn = True
        Me.EDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.EDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDocNo.Location = New System.Drawing.Point(4, 80)
        Me.EDocNo.MaxLength = 0
        Me.EDocNo.Name = "EDocNo"
        Me.EDocNo.ReadOnly = True
        Me.EDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EDocNo.Size = New System.Drawing.Size(41, 21)
        Me.EDocNo.TabIndex = 13
        Me.EDocNo.TabStop = False
        Me.EDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SDocNo
        '
        Me.SDocNo.AcceptsReturn = True
        Me.SDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.SDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SDocNo.Location = New System.Drawing.Point(257, 80)
        Me.SDocNo.MaxLength = 0
        Me.SDocNo.Name = "SDocNo"
        Me.SDocNo.ReadOnly = True
        Me.SDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SDocNo.Size = New System.Drawing.Size(41, 21)
        Me.SDocNo.TabIndex = 10
        Me.SDocNo.TabStop = False
        Me.SDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'closeDocNo
        '
        Me.closeDocNo.AcceptsReturn = True
        Me.closeDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.closeDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.closeDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.closeDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.closeDocNo.Location = New System.Drawing.Point(125, 80)
        Me.closeDocNo.MaxLength = 0
        Me.closeDocNo.Name = "closeDocNo"
        Me.closeDocNo.ReadOnly = True
        Me.closeDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.closeDocNo.Size = New System.Drawing.Size(41, 21)
        Me.closeDocNo.TabIndex = 9
        Me.closeDocNo.TabStop = False
        Me.closeDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(8, 112)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(56, 38)
        Me.Command1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Command1, "خروج")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(70, 112)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(56, 38)
        Me.cmdSave.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'startDate
        '
        Me.startDate.AllowPromptAsInput = False
        Me.startDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.startDate.Location = New System.Drawing.Point(203, 45)
        Me.startDate.Mask = "####/##/##"
        Me.startDate.Name = "startDate"
        Me.startDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.startDate.Size = New System.Drawing.Size(79, 21)
        Me.startDate.TabIndex = 1
        '
        'endDate
        '
        Me.endDate.AllowPromptAsInput = False
        Me.endDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.endDate.Location = New System.Drawing.Point(4, 45)
        Me.endDate.Mask = "####/##/##"
        Me.endDate.Name = "endDate"
        Me.endDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.endDate.Size = New System.Drawing.Size(79, 21)
        Me.endDate.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(304, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "سند افتتاحيه :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(48, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "سند اختتاميه :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(167, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "سند سود و زيان :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(93, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "تاريخ پايان سال :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(288, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "تاريخ شروع سال :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(316, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "سال مالي :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dcmFinancYear
        '
        Me.dcmFinancYear.DisplayMember = "FinancYear"
        Me.dcmFinancYear.FormattingEnabled = True
        Me.dcmFinancYear.Location = New System.Drawing.Point(229, 10)
        Me.dcmFinancYear.Name = "dcmFinancYear"
        Me.dcmFinancYear.Size = New System.Drawing.Size(81, 21)
        Me.dcmFinancYear.TabIndex = 14
        Me.dcmFinancYear.ValueMember = "FinancYear"
        '
        'frmAccFinYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(389, 160)
        Me.Controls.Add(Me.dcmFinancYear)
        Me.Controls.Add(Me.EDocNo)
        Me.Controls.Add(Me.SDocNo)
        Me.Controls.Add(Me.closeDocNo)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.startDate)
        Me.Controls.Add(Me.endDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccFinYear"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف سال مالي"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents dcmFinancYear As System.Windows.Forms.ComboBox
#End Region 
End Class
