<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccCloseDoc
	Inherits DevExpress.XtraEditors.XtraForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSaveDocNo As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents EYear As System.Windows.Forms.TextBox
	Public WithEvents EDocNo As System.Windows.Forms.TextBox
	Public WithEvents SYear As System.Windows.Forms.TextBox
	Public WithEvents SDocNo As System.Windows.Forms.TextBox
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents AstAccCode As System.Windows.Forms.TextBox
	Public WithEvents AstAccDesc As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccCloseDoc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSaveDocNo = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.EYear = New System.Windows.Forms.TextBox()
        Me.EDocNo = New System.Windows.Forms.TextBox()
        Me.SYear = New System.Windows.Forms.TextBox()
        Me.SDocNo = New System.Windows.Forms.TextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AstAccCode = New System.Windows.Forms.TextBox()
        Me.AstAccDesc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSaveDocNo
        '
        Me.cmdSaveDocNo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveDocNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSaveDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveDocNo.Location = New System.Drawing.Point(240, 85)
        Me.cmdSaveDocNo.Name = "cmdSaveDocNo"
        Me.cmdSaveDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSaveDocNo.Size = New System.Drawing.Size(97, 25)
        Me.cmdSaveDocNo.TabIndex = 12
        Me.cmdSaveDocNo.Text = "ثبت شماره اسناد"
        Me.cmdSaveDocNo.UseVisualStyleBackColor = False
        Me.cmdSaveDocNo.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(8, 79)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(57, 37)
        Me.Command1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.Command1, "خروج")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(71, 79)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(57, 37)
        Me.cmdSave.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmdSave, "صدور")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.EYear)
        Me.Frame1.Controls.Add(Me.EDocNo)
        Me.Frame1.Controls.Add(Me.SYear)
        Me.Frame1.Controls.Add(Me.SDocNo)
        Me.Frame1.Controls.Add(Me.EDocDate)
        Me.Frame1.Controls.Add(Me.SDocDate)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(337, 73)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        '
        'EYear
        '
        Me.EYear.AcceptsReturn = True
        Me.EYear.BackColor = System.Drawing.SystemColors.Window
        Me.EYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EYear.Enabled = False
        Me.EYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EYear.Location = New System.Drawing.Point(8, 16)
        Me.EYear.MaxLength = 0
        Me.EYear.Name = "EYear"
        Me.EYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EYear.Size = New System.Drawing.Size(33, 21)
        Me.EYear.TabIndex = 7
        Me.EYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EDocNo
        '
        Me.EDocNo.AcceptsReturn = True
        Me.EDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.EDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDocNo.Location = New System.Drawing.Point(40, 16)
        Me.EDocNo.MaxLength = 0
        Me.EDocNo.Name = "EDocNo"
        Me.EDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EDocNo.Size = New System.Drawing.Size(41, 21)
        Me.EDocNo.TabIndex = 6
        Me.EDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SYear
        '
        Me.SYear.AcceptsReturn = True
        Me.SYear.BackColor = System.Drawing.SystemColors.Window
        Me.SYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SYear.Enabled = False
        Me.SYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SYear.Location = New System.Drawing.Point(8, 40)
        Me.SYear.MaxLength = 0
        Me.SYear.Name = "SYear"
        Me.SYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SYear.Size = New System.Drawing.Size(33, 21)
        Me.SYear.TabIndex = 3
        Me.SYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SDocNo
        '
        Me.SDocNo.AcceptsReturn = True
        Me.SDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.SDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SDocNo.Location = New System.Drawing.Point(40, 40)
        Me.SDocNo.MaxLength = 0
        Me.SDocNo.Name = "SDocNo"
        Me.SDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SDocNo.Size = New System.Drawing.Size(41, 21)
        Me.SDocNo.TabIndex = 8
        Me.SDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocDate.Location = New System.Drawing.Point(160, 16)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDocDate.Size = New System.Drawing.Size(79, 21)
        Me.EDocDate.TabIndex = 0
        Me.EDocDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SDocDate.Location = New System.Drawing.Point(160, 40)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDocDate.Size = New System.Drawing.Size(79, 21)
        Me.SDocDate.TabIndex = 2
        Me.SDocDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(240, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "تاريخ سند اختتاميه :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(240, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "تاريخ سند افتتاحيه :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(84, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "آخرين شماره :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(84, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "آخرين شماره :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AstAccCode
        '
        Me.AstAccCode.AcceptsReturn = True
        Me.AstAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.AstAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccCode.Location = New System.Drawing.Point(192, 0)
        Me.AstAccCode.MaxLength = 0
        Me.AstAccCode.Name = "AstAccCode"
        Me.AstAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccCode.Size = New System.Drawing.Size(57, 21)
        Me.AstAccCode.TabIndex = 14
        Me.AstAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AstAccCode.Visible = False
        '
        'AstAccDesc
        '
        Me.AstAccDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.AstAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AstAccDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.AstAccDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccDesc.Location = New System.Drawing.Point(0, 0)
        Me.AstAccDesc.Name = "AstAccDesc"
        Me.AstAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccDesc.Size = New System.Drawing.Size(185, 17)
        Me.AstAccDesc.TabIndex = 16
        Me.AstAccDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AstAccDesc.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(274, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "معين :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Visible = False
        '
        'frmAccCloseDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(343, 122)
        Me.Controls.Add(Me.cmdSaveDocNo)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.AstAccCode)
        Me.Controls.Add(Me.AstAccDesc)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccCloseDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "سند اختتاميه و افتتاحيه"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
