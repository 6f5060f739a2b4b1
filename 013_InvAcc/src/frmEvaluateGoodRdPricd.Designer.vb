<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvaluateGoodRdPricd
    Inherits DevExpress.XtraEditors.XtraForm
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
	Public WithEvents chkCancelSelect As System.Windows.Forms.CheckBox
	Public WithEvents chkAllSelect As System.Windows.Forms.CheckBox
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents frm2 As System.Windows.Forms.GroupBox
	Public WithEvents chkFactType As System.Windows.Forms.CheckBox
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents txtFinance As System.Windows.Forms.TextBox
	Public WithEvents mskFormDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents _lblForm_1 As System.Windows.Forms.Label
	Public WithEvents _lblForm_0 As System.Windows.Forms.Label
	Public WithEvents frm1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents lblForm As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEvaluateGoodRdPricd))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._cmdAction_1 = New System.Windows.Forms.Button
		Me._cmdAction_0 = New System.Windows.Forms.Button
		Me.frm2 = New System.Windows.Forms.GroupBox
		Me.chkCancelSelect = New System.Windows.Forms.CheckBox
		Me.chkAllSelect = New System.Windows.Forms.CheckBox
		Me.frm1 = New System.Windows.Forms.GroupBox
		Me.chkFactType = New System.Windows.Forms.CheckBox
		Me._cmdAction_2 = New System.Windows.Forms.Button
		Me.txtFinance = New System.Windows.Forms.TextBox
		Me.mskFormDate = New System.Windows.Forms.MaskedTextBox
		Me._lblForm_1 = New System.Windows.Forms.Label
		Me._lblForm_0 = New System.Windows.Forms.Label
		Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.lblForm = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.flxEvaluate = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.dcmFactType = New System.Windows.Forms.ComboBox
		Me.frm2.SuspendLayout()
		Me.frm1.SuspendLayout()
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblForm, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.flxEvaluate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
		Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
		Me._cmdAction_1.Location = New System.Drawing.Point(115, 12)
		Me._cmdAction_1.Name = "_cmdAction_1"
		Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdAction_1.Size = New System.Drawing.Size(105, 33)
		Me._cmdAction_1.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me._cmdAction_1, "ارزيابي")
		Me._cmdAction_1.UseVisualStyleBackColor = False
		Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
		Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
		Me._cmdAction_0.Location = New System.Drawing.Point(8, 12)
		Me._cmdAction_0.Name = "_cmdAction_0"
		Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdAction_0.Size = New System.Drawing.Size(105, 33)
		Me._cmdAction_0.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me._cmdAction_0, "خروج")
		Me._cmdAction_0.UseVisualStyleBackColor = False
		Me.frm2.BackColor = System.Drawing.SystemColors.Control
		Me.frm2.Controls.Add(Me.chkCancelSelect)
		Me.frm2.Controls.Add(Me.chkAllSelect)
		Me.frm2.Controls.Add(Me._cmdAction_1)
		Me.frm2.Controls.Add(Me._cmdAction_0)
		Me.frm2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frm2.Location = New System.Drawing.Point(0, 406)
		Me.frm2.Name = "frm2"
		Me.frm2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.frm2.Size = New System.Drawing.Size(907, 47)
		Me.frm2.TabIndex = 8
		Me.frm2.TabStop = False
		Me.chkCancelSelect.BackColor = System.Drawing.SystemColors.Control
		Me.chkCancelSelect.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCancelSelect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCancelSelect.Location = New System.Drawing.Point(698, 16)
		Me.chkCancelSelect.Name = "chkCancelSelect"
		Me.chkCancelSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkCancelSelect.Size = New System.Drawing.Size(79, 17)
		Me.chkCancelSelect.TabIndex = 11
		Me.chkCancelSelect.Text = "رفع انتخاب"
		Me.chkCancelSelect.UseVisualStyleBackColor = False
		Me.chkAllSelect.BackColor = System.Drawing.SystemColors.Control
		Me.chkAllSelect.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAllSelect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAllSelect.Location = New System.Drawing.Point(808, 16)
		Me.chkAllSelect.Name = "chkAllSelect"
		Me.chkAllSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkAllSelect.Size = New System.Drawing.Size(81, 17)
		Me.chkAllSelect.TabIndex = 10
		Me.chkAllSelect.Text = "انتخاب همه"
		Me.chkAllSelect.UseVisualStyleBackColor = False
		Me.frm1.BackColor = System.Drawing.SystemColors.Control
		Me.frm1.Controls.Add(Me.dcmFactType)
		Me.frm1.Controls.Add(Me.chkFactType)
		Me.frm1.Controls.Add(Me._cmdAction_2)
		Me.frm1.Controls.Add(Me.txtFinance)
		Me.frm1.Controls.Add(Me.mskFormDate)
		Me.frm1.Controls.Add(Me._lblForm_1)
		Me.frm1.Controls.Add(Me._lblForm_0)
		Me.frm1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frm1.Location = New System.Drawing.Point(0, -3)
		Me.frm1.Name = "frm1"
		Me.frm1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.frm1.Size = New System.Drawing.Size(907, 73)
		Me.frm1.TabIndex = 5
		Me.frm1.TabStop = False
		Me.chkFactType.BackColor = System.Drawing.SystemColors.Control
		Me.chkFactType.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFactType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFactType.Location = New System.Drawing.Point(797, 48)
		Me.chkFactType.Name = "chkFactType"
		Me.chkFactType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkFactType.Size = New System.Drawing.Size(100, 17)
		Me.chkFactType.TabIndex = 13
		Me.chkFactType.Text = "نوع صورتحساب "
		Me.chkFactType.UseVisualStyleBackColor = False
		Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
		Me._cmdAction_2.Location = New System.Drawing.Point(8, 35)
		Me._cmdAction_2.Name = "_cmdAction_2"
		Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdAction_2.Size = New System.Drawing.Size(105, 33)
		Me._cmdAction_2.TabIndex = 9
		Me._cmdAction_2.Text = "بازيابي"
		Me._cmdAction_2.UseVisualStyleBackColor = False
		Me.txtFinance.AcceptsReturn = True
		Me.txtFinance.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.txtFinance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFinance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFinance.Enabled = False
		Me.txtFinance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinance.Location = New System.Drawing.Point(784, 19)
		Me.txtFinance.MaxLength = 0
		Me.txtFinance.Name = "txtFinance"
		Me.txtFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtFinance.Size = New System.Drawing.Size(57, 21)
		Me.txtFinance.TabIndex = 0
		Me.txtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.mskFormDate.AllowPromptAsInput = False
		Me.mskFormDate.Location = New System.Drawing.Point(576, 16)
		Me.mskFormDate.Mask = "####/##/##"
		Me.mskFormDate.Name = "mskFormDate"
		Me.mskFormDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mskFormDate.Size = New System.Drawing.Size(79, 21)
		Me.mskFormDate.TabIndex = 1
		Me.mskFormDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me._lblForm_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblForm_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblForm_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblForm.SetIndex(Me._lblForm_1, CType(1, Short))
		Me._lblForm_1.Location = New System.Drawing.Point(664, 16)
		Me._lblForm_1.Name = "_lblForm_1"
		Me._lblForm_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblForm_1.Size = New System.Drawing.Size(49, 17)
		Me._lblForm_1.TabIndex = 7
		Me._lblForm_1.Text = "تا تاريخ :"
		Me._lblForm_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblForm_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblForm_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblForm.SetIndex(Me._lblForm_0, CType(0, Short))
		Me._lblForm_0.Location = New System.Drawing.Point(844, 20)
		Me._lblForm_0.Name = "_lblForm_0"
		Me._lblForm_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._lblForm_0.Size = New System.Drawing.Size(57, 17)
		Me._lblForm_0.TabIndex = 6
		Me._lblForm_0.Text = "سال مالي :"
		Me.flxEvaluate.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.flxEvaluate.Cols = 14
		Me.flxEvaluate.ColumnInfo = resources.GetString("flxEvaluate.ColumnInfo")
		Me.flxEvaluate.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.flxEvaluate.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.flxEvaluate.ExtendLastCol = True
		Me.flxEvaluate.FixedCols = 0
		Me.flxEvaluate.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.flxEvaluate.Location = New System.Drawing.Point(8, 76)
		Me.flxEvaluate.Name = "flxEvaluate"
		Me.flxEvaluate.NodeClosedPicture = Nothing
		Me.flxEvaluate.NodeOpenPicture = Nothing
		Me.flxEvaluate.OutlineCol = -1
		Me.flxEvaluate.Rows = 2
		Me.flxEvaluate.Size = New System.Drawing.Size(890, 336)
		Me.flxEvaluate.StyleInfo = resources.GetString("flxEvaluate.StyleInfo")
		Me.flxEvaluate.TabIndex = 9
		Me.flxEvaluate.TreeColor = System.Drawing.Color.DarkGray
		Me.flxEvaluate.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		Me.dcmFactType.DisplayMember = "typeDsc"
		Me.dcmFactType.Enabled = False
		Me.dcmFactType.FormattingEnabled = True
		Me.dcmFactType.Location = New System.Drawing.Point(499, 47)
		Me.dcmFactType.Name = "dcmFactType"
		Me.dcmFactType.Size = New System.Drawing.Size(292, 21)
		Me.dcmFactType.TabIndex = 14
		Me.dcmFactType.ValueMember = "TypeNo"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(907, 453)
		Me.Controls.Add(Me.flxEvaluate)
		Me.Controls.Add(Me.frm2)
		Me.Controls.Add(Me.frm1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEvaluateGoodRdPricd"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Text = "ارزيابي قيمت تمام شده خريد"
		Me.frm2.ResumeLayout(False)
		Me.frm1.ResumeLayout(False)
		Me.frm1.PerformLayout()
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblForm, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.flxEvaluate, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents flxEvaluate As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents dcmFactType As System.Windows.Forms.ComboBox
#End Region 
End Class
