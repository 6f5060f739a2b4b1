<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcDel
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
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdGoodAllocate As System.Windows.Forms.Button
    Public WithEvents lblFYear As System.Windows.Forms.TextBox
	Public WithEvents StrDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents frmFinance As System.Windows.Forms.GroupBox
    Public WithEvents txtGoodDesc As System.Windows.Forms.TextBox
    Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents chkGoodCode As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents frmGoodCode As System.Windows.Forms.GroupBox
    Public WithEvents chkCatCode As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents frmCatCode As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcDel))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdGoodAllocate = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.frmFinance = New System.Windows.Forms.GroupBox
		Me.lblFYear = New System.Windows.Forms.TextBox
		Me.StrDate = New System.Windows.Forms.MaskedTextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.frmGoodCode = New System.Windows.Forms.GroupBox
		Me.txtGoodDesc = New System.Windows.Forms.TextBox
		Me.txtGoodCode = New System.Windows.Forms.TextBox
		Me.chkGoodCode = New System.Windows.Forms.CheckBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.frmCatCode = New System.Windows.Forms.GroupBox
		Me.chkCatCode = New System.Windows.Forms.CheckBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.flxGood = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.cmbCatCode1 = New System.Windows.Forms.ComboBox
		Me.cmbCatCode2 = New System.Windows.Forms.ComboBox
		Me.Frame1.SuspendLayout()
		Me.frmFinance.SuspendLayout()
		Me.frmGoodCode.SuspendLayout()
		Me.frmCatCode.SuspendLayout()
		CType(Me.flxGood, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.CausesValidation = False
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
		Me.Command1.Location = New System.Drawing.Point(9, 379)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Command1.Size = New System.Drawing.Size(45, 33)
		Me.Command1.TabIndex = 15
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.Command1, "خروج")
		Me.Command1.UseVisualStyleBackColor = False
		'
		'cmdDelete
		'
		Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDelete.CausesValidation = False
		Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
		Me.cmdDelete.Location = New System.Drawing.Point(56, 379)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdDelete.Size = New System.Drawing.Size(45, 33)
		Me.cmdDelete.TabIndex = 14
		Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdDelete, "حذف")
		Me.cmdDelete.UseVisualStyleBackColor = False
		'
		'cmdGoodAllocate
		'
		Me.cmdGoodAllocate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGoodAllocate.CausesValidation = False
		Me.cmdGoodAllocate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGoodAllocate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGoodAllocate.Image = CType(resources.GetObject("cmdGoodAllocate.Image"), System.Drawing.Image)
		Me.cmdGoodAllocate.Location = New System.Drawing.Point(104, 379)
		Me.cmdGoodAllocate.Name = "cmdGoodAllocate"
		Me.cmdGoodAllocate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdGoodAllocate.Size = New System.Drawing.Size(45, 33)
		Me.cmdGoodAllocate.TabIndex = 5
		Me.cmdGoodAllocate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdGoodAllocate, "بازخواني  ليست")
		Me.cmdGoodAllocate.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.frmFinance)
		Me.Frame1.Controls.Add(Me.frmGoodCode)
		Me.Frame1.Controls.Add(Me.frmCatCode)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(628, 81)
		Me.Frame1.TabIndex = 7
		Me.Frame1.TabStop = False
		'
		'frmFinance
		'
		Me.frmFinance.BackColor = System.Drawing.SystemColors.Control
		Me.frmFinance.Controls.Add(Me.lblFYear)
		Me.frmFinance.Controls.Add(Me.StrDate)
		Me.frmFinance.Controls.Add(Me.Label2)
		Me.frmFinance.Controls.Add(Me.Label1)
		Me.frmFinance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFinance.Location = New System.Drawing.Point(440, 8)
		Me.frmFinance.Name = "frmFinance"
		Me.frmFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.frmFinance.Size = New System.Drawing.Size(185, 65)
		Me.frmFinance.TabIndex = 11
		Me.frmFinance.TabStop = False
		'
		'lblFYear
		'
		Me.lblFYear.AcceptsReturn = True
		Me.lblFYear.BackColor = System.Drawing.SystemColors.Info
		Me.lblFYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblFYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblFYear.Enabled = False
		Me.lblFYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblFYear.Location = New System.Drawing.Point(5, 10)
		Me.lblFYear.MaxLength = 4
		Me.lblFYear.Name = "lblFYear"
		Me.lblFYear.ReadOnly = True
		Me.lblFYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblFYear.Size = New System.Drawing.Size(89, 21)
		Me.lblFYear.TabIndex = 12
		Me.lblFYear.Text = "1385"
		Me.lblFYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'StrDate
		'
		Me.StrDate.AllowPromptAsInput = False
		Me.StrDate.BackColor = System.Drawing.SystemColors.Info
		Me.StrDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StrDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.StrDate.Location = New System.Drawing.Point(6, 40)
		Me.StrDate.Mask = "####/##/##"
		Me.StrDate.Name = "StrDate"
		Me.StrDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StrDate.Size = New System.Drawing.Size(89, 21)
		Me.StrDate.TabIndex = 13
		Me.StrDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(100, 44)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "برگشت تاتاريخ:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(104, 12)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(61, 17)
		Me.Label1.TabIndex = 16
		Me.Label1.Text = "سال مالي :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmGoodCode
		'
		Me.frmGoodCode.BackColor = System.Drawing.SystemColors.Control
		Me.frmGoodCode.Controls.Add(Me.txtGoodDesc)
		Me.frmGoodCode.Controls.Add(Me.txtGoodCode)
		Me.frmGoodCode.Controls.Add(Me.chkGoodCode)
		Me.frmGoodCode.Controls.Add(Me.Label5)
		Me.frmGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmGoodCode.Location = New System.Drawing.Point(4, 8)
		Me.frmGoodCode.Name = "frmGoodCode"
		Me.frmGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.frmGoodCode.Size = New System.Drawing.Size(170, 65)
		Me.frmGoodCode.TabIndex = 9
		Me.frmGoodCode.TabStop = False
		'
		'txtGoodDesc
		'
		Me.txtGoodDesc.AcceptsReturn = True
		Me.txtGoodDesc.BackColor = System.Drawing.SystemColors.Control
		Me.txtGoodDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtGoodDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodDesc.Enabled = False
		Me.txtGoodDesc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGoodDesc.Location = New System.Drawing.Point(5, 40)
		Me.txtGoodDesc.MaxLength = 0
		Me.txtGoodDesc.Name = "txtGoodDesc"
		Me.txtGoodDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtGoodDesc.Size = New System.Drawing.Size(160, 21)
		Me.txtGoodDesc.TabIndex = 10
		Me.txtGoodDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtGoodCode
		'
		Me.txtGoodCode.AcceptsReturn = True
		Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Info
		Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodCode.Enabled = False
		Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGoodCode.Location = New System.Drawing.Point(7, 11)
		Me.txtGoodCode.MaxLength = 0
		Me.txtGoodCode.Name = "txtGoodCode"
		Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtGoodCode.Size = New System.Drawing.Size(73, 21)
		Me.txtGoodCode.TabIndex = 4
		Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkGoodCode
		'
		Me.chkGoodCode.BackColor = System.Drawing.SystemColors.Control
		Me.chkGoodCode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkGoodCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGoodCode.Location = New System.Drawing.Point(144, 12)
		Me.chkGoodCode.Name = "chkGoodCode"
		Me.chkGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkGoodCode.Size = New System.Drawing.Size(17, 17)
		Me.chkGoodCode.TabIndex = 3
		Me.chkGoodCode.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(80, 12)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label5.Size = New System.Drawing.Size(53, 17)
		Me.Label5.TabIndex = 20
		Me.Label5.Text = "كد كالا :"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmCatCode
		'
		Me.frmCatCode.BackColor = System.Drawing.SystemColors.Control
		Me.frmCatCode.Controls.Add(Me.cmbCatCode2)
		Me.frmCatCode.Controls.Add(Me.cmbCatCode1)
		Me.frmCatCode.Controls.Add(Me.chkCatCode)
		Me.frmCatCode.Controls.Add(Me.Label4)
		Me.frmCatCode.Controls.Add(Me.Label3)
		Me.frmCatCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmCatCode.Location = New System.Drawing.Point(176, 8)
		Me.frmCatCode.Name = "frmCatCode"
		Me.frmCatCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.frmCatCode.Size = New System.Drawing.Size(260, 65)
		Me.frmCatCode.TabIndex = 8
		Me.frmCatCode.TabStop = False
		'
		'chkCatCode
		'
		Me.chkCatCode.BackColor = System.Drawing.SystemColors.Control
		Me.chkCatCode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkCatCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCatCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCatCode.Location = New System.Drawing.Point(237, 12)
		Me.chkCatCode.Name = "chkCatCode"
		Me.chkCatCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkCatCode.Size = New System.Drawing.Size(17, 17)
		Me.chkCatCode.TabIndex = 0
		Me.chkCatCode.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(187, 40)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(50, 17)
		Me.Label4.TabIndex = 19
		Me.Label4.Text = "تا طبقه:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(185, 12)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(48, 17)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "از طبقه:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'flxGood
		'
		Me.flxGood.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.flxGood.Cols = 7
		Me.flxGood.ColumnInfo = resources.GetString("flxGood.ColumnInfo")
		Me.flxGood.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.flxGood.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.flxGood.ExtendLastCol = True
		Me.flxGood.FixedCols = 0
		Me.flxGood.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.flxGood.Location = New System.Drawing.Point(8, 96)
		Me.flxGood.Name = "flxGood"
		Me.flxGood.NodeClosedPicture = Nothing
		Me.flxGood.NodeOpenPicture = Nothing
		Me.flxGood.OutlineCol = -1
		Me.flxGood.Size = New System.Drawing.Size(614, 275)
		Me.flxGood.StyleInfo = resources.GetString("flxGood.StyleInfo")
		Me.flxGood.TabIndex = 16
		Me.flxGood.TreeColor = System.Drawing.Color.DarkGray
		Me.flxGood.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'cmbCatCode1
		'
		Me.cmbCatCode1.DisplayMember = "CatName"
		Me.cmbCatCode1.Enabled = False
		Me.cmbCatCode1.FormattingEnabled = True
		Me.cmbCatCode1.Location = New System.Drawing.Point(13, 12)
		Me.cmbCatCode1.Name = "cmbCatCode1"
		Me.cmbCatCode1.Size = New System.Drawing.Size(170, 21)
		Me.cmbCatCode1.TabIndex = 20
		Me.cmbCatCode1.ValueMember = "CatCode"
		'
		'cmbCatCode2
		'
		Me.cmbCatCode2.DisplayMember = "CatName"
		Me.cmbCatCode2.Enabled = False
		Me.cmbCatCode2.FormattingEnabled = True
		Me.cmbCatCode2.Location = New System.Drawing.Point(13, 37)
		Me.cmbCatCode2.Name = "cmbCatCode2"
		Me.cmbCatCode2.Size = New System.Drawing.Size(170, 21)
		Me.cmbCatCode2.TabIndex = 21
		Me.cmbCatCode2.ValueMember = "CatCode"
		'
		'frmCalcDel
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(628, 417)
		Me.Controls.Add(Me.flxGood)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.cmdDelete)
		Me.Controls.Add(Me.cmdGoodAllocate)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(203, 163)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCalcDel"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Text = "برگشت محاسبات قيمت گذاري خروجي"
		Me.Frame1.ResumeLayout(False)
		Me.frmFinance.ResumeLayout(False)
		Me.frmFinance.PerformLayout()
		Me.frmGoodCode.ResumeLayout(False)
		Me.frmCatCode.ResumeLayout(False)
		CType(Me.flxGood, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents flxGood As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents cmbCatCode2 As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCatCode1 As System.Windows.Forms.ComboBox
#End Region 
End Class
