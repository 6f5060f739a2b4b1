<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDocControl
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
	Public WithEvents optDocDateCust As System.Windows.Forms.RadioButton
	Public WithEvents optDocDateArz As System.Windows.Forms.RadioButton
	Public WithEvents CmdFilter As System.Windows.Forms.Button
	Public WithEvents CmdRet As System.Windows.Forms.Button
	Public WithEvents mseDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents lblDocDate As System.Windows.Forms.Label
	Public WithEvents frame1 As System.Windows.Forms.GroupBox
	Public WithEvents frame2 As System.Windows.Forms.GroupBox
	Public WithEvents CmdDocDel As System.Windows.Forms.Button
	Public WithEvents CmdDocIns As System.Windows.Forms.Button
	Public WithEvents CmdClose As System.Windows.Forms.Button
	Public WithEvents lblDesc As System.Windows.Forms.Label
	Public WithEvents frame3 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocControl))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.CmdFilter = New System.Windows.Forms.Button()
Me.CmdRet = New System.Windows.Forms.Button()
Me.CmdDocDel = New System.Windows.Forms.Button()
Me.CmdDocIns = New System.Windows.Forms.Button()
Me.CmdClose = New System.Windows.Forms.Button()
Me.cmdRemFilter = New System.Windows.Forms.Button()
Me.CmdCancel = New System.Windows.Forms.Button()
Me.CmdExportExcel = New System.Windows.Forms.Button()
Me.frame1 = New System.Windows.Forms.GroupBox()
Me.PrgInsDelDoc = New System.Windows.Forms.ProgressBar()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.optDocDateRD = New System.Windows.Forms.RadioButton()
Me.lblDocDate = New System.Windows.Forms.Label()
Me.mseDocDate = New System.Windows.Forms.MaskedTextBox()
Me.optDocDateArz = New System.Windows.Forms.RadioButton()
Me.optDocDateCust = New System.Windows.Forms.RadioButton()
Me.txtFinancYear = New System.Windows.Forms.TextBox()
Me.Label1 = New System.Windows.Forms.Label()
Me.frame2 = New System.Windows.Forms.GroupBox()
Me.ChkSelAllRD = New System.Windows.Forms.CheckBox()
Me.flxDocControl = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
Me.frame3 = New System.Windows.Forms.GroupBox()
Me.lblDesc = New System.Windows.Forms.Label()
Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
Me.frame1.SuspendLayout
Me.GroupBox1.SuspendLayout
Me.frame2.SuspendLayout
CType(Me.flxDocControl,System.ComponentModel.ISupportInitialize).BeginInit
Me.frame3.SuspendLayout
Me.SuspendLayout
'
'CmdFilter
'
Me.CmdFilter.BackColor = System.Drawing.SystemColors.Control
Me.CmdFilter.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdFilter.Image = CType(resources.GetObject("CmdFilter.Image"),System.Drawing.Image)
Me.CmdFilter.Location = New System.Drawing.Point(5, 88)
Me.CmdFilter.Name = "CmdFilter"
Me.CmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.CmdFilter.Size = New System.Drawing.Size(83, 36)
Me.CmdFilter.TabIndex = 9
Me.ToolTip1.SetToolTip(Me.CmdFilter,"فيلتر")
Me.CmdFilter.UseVisualStyleBackColor = false
'
'CmdRet
'
Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"),System.Drawing.Image)
Me.CmdRet.Location = New System.Drawing.Point(48, 22)
Me.CmdRet.Name = "CmdRet"
Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.CmdRet.Size = New System.Drawing.Size(83, 36)
Me.CmdRet.TabIndex = 0
Me.ToolTip1.SetToolTip(Me.CmdRet,"بازيابي")
Me.CmdRet.UseVisualStyleBackColor = false
'
'CmdDocDel
'
Me.CmdDocDel.BackColor = System.Drawing.SystemColors.Control
Me.CmdDocDel.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdDocDel.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdDocDel.Image = CType(resources.GetObject("CmdDocDel.Image"),System.Drawing.Image)
Me.CmdDocDel.Location = New System.Drawing.Point(275, 12)
Me.CmdDocDel.Name = "CmdDocDel"
Me.CmdDocDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.CmdDocDel.Size = New System.Drawing.Size(83, 36)
Me.CmdDocDel.TabIndex = 2
Me.ToolTip1.SetToolTip(Me.CmdDocDel,"حذف ارزيابيها")
Me.CmdDocDel.UseVisualStyleBackColor = false
Me.CmdDocDel.Visible = false
'
'CmdDocIns
'
Me.CmdDocIns.BackColor = System.Drawing.SystemColors.Control
Me.CmdDocIns.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdDocIns.Enabled = false
Me.CmdDocIns.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdDocIns.Image = CType(resources.GetObject("CmdDocIns.Image"),System.Drawing.Image)
Me.CmdDocIns.Location = New System.Drawing.Point(186, 12)
Me.CmdDocIns.Name = "CmdDocIns"
Me.CmdDocIns.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.CmdDocIns.Size = New System.Drawing.Size(83, 36)
Me.CmdDocIns.TabIndex = 1
Me.ToolTip1.SetToolTip(Me.CmdDocIns,"صدور سند")
Me.CmdDocIns.UseVisualStyleBackColor = false
'
'CmdClose
'
Me.CmdClose.BackColor = System.Drawing.SystemColors.Control
Me.CmdClose.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdClose.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdClose.Image = CType(resources.GetObject("CmdClose.Image"),System.Drawing.Image)
Me.CmdClose.Location = New System.Drawing.Point(8, 12)
Me.CmdClose.Name = "CmdClose"
Me.CmdClose.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.CmdClose.Size = New System.Drawing.Size(83, 36)
Me.CmdClose.TabIndex = 3
Me.ToolTip1.SetToolTip(Me.CmdClose,"خروج")
Me.CmdClose.UseVisualStyleBackColor = false
'
'cmdRemFilter
'
Me.cmdRemFilter.BackColor = System.Drawing.SystemColors.Control
Me.cmdRemFilter.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRemFilter.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRemFilter.Image = CType(resources.GetObject("cmdRemFilter.Image"),System.Drawing.Image)
Me.cmdRemFilter.Location = New System.Drawing.Point(96, 88)
Me.cmdRemFilter.Name = "cmdRemFilter"
Me.cmdRemFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.cmdRemFilter.Size = New System.Drawing.Size(83, 36)
Me.cmdRemFilter.TabIndex = 18
Me.ToolTip1.SetToolTip(Me.cmdRemFilter,"حذف فیلتر")
Me.cmdRemFilter.UseVisualStyleBackColor = false
'
'CmdCancel
'
Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdCancel.Enabled = false
Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdCancel.Image = CType(resources.GetObject("CmdCancel.Image"),System.Drawing.Image)
Me.CmdCancel.Location = New System.Drawing.Point(96, 12)
Me.CmdCancel.Name = "CmdCancel"
Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.CmdCancel.Size = New System.Drawing.Size(83, 36)
Me.CmdCancel.TabIndex = 9
Me.ToolTip1.SetToolTip(Me.CmdCancel,"انصراف")
Me.CmdCancel.UseVisualStyleBackColor = false
'
'CmdExportExcel
'
Me.CmdExportExcel.BackColor = System.Drawing.SystemColors.Control
Me.CmdExportExcel.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdExportExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
Me.CmdExportExcel.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdExportExcel.Image = CType(resources.GetObject("CmdExportExcel.Image"),System.Drawing.Image)
Me.CmdExportExcel.Location = New System.Drawing.Point(364, 12)
Me.CmdExportExcel.Name = "CmdExportExcel"
Me.CmdExportExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdExportExcel.Size = New System.Drawing.Size(83, 36)
Me.CmdExportExcel.TabIndex = 24
Me.CmdExportExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.CmdExportExcel,"حذف اسناد")
Me.CmdExportExcel.UseVisualStyleBackColor = false
'
'frame1
'
Me.frame1.BackColor = System.Drawing.SystemColors.Control
Me.frame1.Controls.Add(Me.PrgInsDelDoc)
Me.frame1.Controls.Add(Me.GroupBox1)
Me.frame1.Controls.Add(Me.cmdRemFilter)
Me.frame1.Controls.Add(Me.txtFinancYear)
Me.frame1.Controls.Add(Me.CmdFilter)
Me.frame1.Controls.Add(Me.CmdRet)
Me.frame1.Controls.Add(Me.Label1)
Me.frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.frame1.Location = New System.Drawing.Point(6, 0)
Me.frame1.Name = "frame1"
Me.frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.frame1.Size = New System.Drawing.Size(987, 135)
Me.frame1.TabIndex = 4
Me.frame1.TabStop = false
'
'PrgInsDelDoc
'
Me.PrgInsDelDoc.Location = New System.Drawing.Point(621, 101)
Me.PrgInsDelDoc.Name = "PrgInsDelDoc"
Me.PrgInsDelDoc.Size = New System.Drawing.Size(351, 17)
Me.PrgInsDelDoc.TabIndex = 20
Me.PrgInsDelDoc.Visible = false
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.optDocDateRD)
Me.GroupBox1.Controls.Add(Me.lblDocDate)
Me.GroupBox1.Controls.Add(Me.mseDocDate)
Me.GroupBox1.Controls.Add(Me.optDocDateArz)
Me.GroupBox1.Controls.Add(Me.optDocDateCust)
Me.GroupBox1.Location = New System.Drawing.Point(207, 12)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(398, 116)
Me.GroupBox1.TabIndex = 19
Me.GroupBox1.TabStop = false
Me.GroupBox1.Text = "نوع سند زنی"
'
'optDocDateRD
'
Me.optDocDateRD.BackColor = System.Drawing.SystemColors.Control
Me.optDocDateRD.Cursor = System.Windows.Forms.Cursors.Default
Me.optDocDateRD.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDocDateRD.Location = New System.Drawing.Point(141, 47)
Me.optDocDateRD.Name = "optDocDateRD"
Me.optDocDateRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.optDocDateRD.Size = New System.Drawing.Size(239, 25)
Me.optDocDateRD.TabIndex = 14
Me.optDocDateRD.Text = "سندزنی باتاریخ و تنظیمات رسیدوتحویل"
Me.optDocDateRD.UseVisualStyleBackColor = false
Me.optDocDateRD.Visible = false
'
'lblDocDate
'
Me.lblDocDate.AutoSize = true
Me.lblDocDate.BackColor = System.Drawing.SystemColors.Control
Me.lblDocDate.Cursor = System.Windows.Forms.Cursors.Default
Me.lblDocDate.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblDocDate.Location = New System.Drawing.Point(129, 85)
Me.lblDocDate.Name = "lblDocDate"
Me.lblDocDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.lblDocDate.Size = New System.Drawing.Size(59, 13)
Me.lblDocDate.TabIndex = 13
Me.lblDocDate.Text = "تاريخ سند :"
Me.lblDocDate.TextAlign = System.Drawing.ContentAlignment.TopRight
Me.lblDocDate.Visible = false
'
'mseDocDate
'
Me.mseDocDate.AllowPromptAsInput = false
Me.mseDocDate.Location = New System.Drawing.Point(42, 82)
Me.mseDocDate.Mask = "####/##/##"
Me.mseDocDate.Name = "mseDocDate"
Me.mseDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.mseDocDate.Size = New System.Drawing.Size(81, 21)
Me.mseDocDate.TabIndex = 12
Me.mseDocDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
Me.mseDocDate.Visible = false
'
'optDocDateArz
'
Me.optDocDateArz.BackColor = System.Drawing.SystemColors.Control
Me.optDocDateArz.Checked = true
Me.optDocDateArz.Cursor = System.Windows.Forms.Cursors.Default
Me.optDocDateArz.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDocDateArz.Location = New System.Drawing.Point(152, 15)
Me.optDocDateArz.Name = "optDocDateArz"
Me.optDocDateArz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.optDocDateArz.Size = New System.Drawing.Size(228, 25)
Me.optDocDateArz.TabIndex = 10
Me.optDocDateArz.TabStop = true
Me.optDocDateArz.Text = "سند زني باتاریخ و تنظیمات ارزیابی"
Me.optDocDateArz.UseVisualStyleBackColor = false
'
'optDocDateCust
'
Me.optDocDateCust.BackColor = System.Drawing.SystemColors.Control
Me.optDocDateCust.Cursor = System.Windows.Forms.Cursors.Default
Me.optDocDateCust.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDocDateCust.Location = New System.Drawing.Point(203, 79)
Me.optDocDateCust.Name = "optDocDateCust"
Me.optDocDateCust.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.optDocDateCust.Size = New System.Drawing.Size(177, 25)
Me.optDocDateCust.TabIndex = 11
Me.optDocDateCust.TabStop = true
Me.optDocDateCust.Text = "سند زني در تاریخ خاص"
Me.optDocDateCust.UseVisualStyleBackColor = false
'
'txtFinancYear
'
Me.txtFinancYear.AcceptsReturn = true
Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtFinancYear.Enabled = false
Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtFinancYear.Location = New System.Drawing.Point(834, 27)
Me.txtFinancYear.MaxLength = 4
Me.txtFinancYear.Name = "txtFinancYear"
Me.txtFinancYear.ReadOnly = true
Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtFinancYear.Size = New System.Drawing.Size(68, 21)
Me.txtFinancYear.TabIndex = 16
Me.txtFinancYear.TabStop = false
Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(908, 31)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(72, 17)
Me.Label1.TabIndex = 17
Me.Label1.Text = " :سال مالي"
'
'frame2
'
Me.frame2.BackColor = System.Drawing.SystemColors.Control
Me.frame2.Controls.Add(Me.ChkSelAllRD)
Me.frame2.Controls.Add(Me.flxDocControl)
Me.frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.frame2.Location = New System.Drawing.Point(6, 124)
Me.frame2.Name = "frame2"
Me.frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.frame2.Size = New System.Drawing.Size(987, 410)
Me.frame2.TabIndex = 5
Me.frame2.TabStop = false
'
'ChkSelAllRD
'
Me.ChkSelAllRD.AutoSize = true
Me.ChkSelAllRD.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
Me.ChkSelAllRD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.ChkSelAllRD.Location = New System.Drawing.Point(628, 23)
Me.ChkSelAllRD.Name = "ChkSelAllRD"
Me.ChkSelAllRD.Size = New System.Drawing.Size(12, 11)
Me.ChkSelAllRD.TabIndex = 21
Me.ChkSelAllRD.UseVisualStyleBackColor = true
'
'flxDocControl
'
Me.flxDocControl.AllowFiltering = true
Me.flxDocControl.AutoClipboard = true
Me.flxDocControl.AutoResize = true
Me.flxDocControl.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
Me.flxDocControl.Cols = 13
Me.flxDocControl.ColumnInfo = resources.GetString("flxDocControl.ColumnInfo")
Me.flxDocControl.Dock = System.Windows.Forms.DockStyle.Fill
Me.flxDocControl.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
Me.flxDocControl.ExtendLastCol = true
Me.flxDocControl.Font = New System.Drawing.Font("Tahoma", 8.25!)
Me.flxDocControl.GridColorFixed = System.Drawing.SystemColors.ControlDark
Me.flxDocControl.Location = New System.Drawing.Point(3, 17)
Me.flxDocControl.Name = "flxDocControl"
Me.flxDocControl.NodeClosedPicture = Nothing
Me.flxDocControl.NodeOpenPicture = Nothing
Me.flxDocControl.OutlineCol = -1
Me.flxDocControl.Rows = 2
Me.flxDocControl.Size = New System.Drawing.Size(981, 390)
Me.flxDocControl.StyleInfo = resources.GetString("flxDocControl.StyleInfo")
Me.flxDocControl.TabIndex = 8
Me.flxDocControl.TreeColor = System.Drawing.Color.DarkGray
Me.flxDocControl.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
'
'frame3
'
Me.frame3.BackColor = System.Drawing.SystemColors.Control
Me.frame3.Controls.Add(Me.CmdExportExcel)
Me.frame3.Controls.Add(Me.CmdCancel)
Me.frame3.Controls.Add(Me.CmdDocDel)
Me.frame3.Controls.Add(Me.CmdDocIns)
Me.frame3.Controls.Add(Me.CmdClose)
Me.frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.frame3.Location = New System.Drawing.Point(6, 528)
Me.frame3.Name = "frame3"
Me.frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.frame3.Size = New System.Drawing.Size(846, 55)
Me.frame3.TabIndex = 6
Me.frame3.TabStop = false
'
'lblDesc
'
Me.lblDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
Me.lblDesc.BackColor = System.Drawing.SystemColors.Control
Me.lblDesc.Cursor = System.Windows.Forms.Cursors.Default
Me.lblDesc.ForeColor = System.Drawing.Color.Purple
Me.lblDesc.Location = New System.Drawing.Point(558, 539)
Me.lblDesc.Name = "lblDesc"
Me.lblDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.lblDesc.Size = New System.Drawing.Size(435, 40)
Me.lblDesc.TabIndex = 8
Me.lblDesc.Text = "براي انتخاب رسيد / تحويل هايي كه در ثبت  بامشكل مواجه بوده اند دكمه Delete را فشا"& _ 
"ر دهيد"
Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'BackgroundWorker1
'
Me.BackgroundWorker1.WorkerReportsProgress = true
Me.BackgroundWorker1.WorkerSupportsCancellation = true
'
'frmDocControl
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(999, 587)
Me.ControlBox = false
Me.Controls.Add(Me.frame1)
Me.Controls.Add(Me.frame2)
Me.Controls.Add(Me.frame3)
Me.Controls.Add(Me.lblDesc)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = false
Me.MinimizeBox = false
Me.Name = "frmDocControl"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "كنترل صدور اسناد انبار - فهرست ارزيابيهاي سند نخورده انبار ..."
Me.frame1.ResumeLayout(false)
Me.frame1.PerformLayout
Me.GroupBox1.ResumeLayout(false)
Me.GroupBox1.PerformLayout
Me.frame2.ResumeLayout(false)
Me.frame2.PerformLayout
CType(Me.flxDocControl,System.ComponentModel.ISupportInitialize).EndInit
Me.frame3.ResumeLayout(false)
Me.ResumeLayout(false)

End Sub
    Friend WithEvents flxDocControl As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

    Public WithEvents optDocDateRD As System.Windows.Forms.RadioButton
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmdRemFilter As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents PrgInsDelDoc As System.Windows.Forms.ProgressBar
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents ChkSelAllRD As System.Windows.Forms.CheckBox
    Public WithEvents CmdExportExcel As System.Windows.Forms.Button
#End Region 
End Class
