<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmP_NCPDUsual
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
	Public WithEvents chkRemain As System.Windows.Forms.CheckBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents btnLookup As System.Windows.Forms.Button
	Public WithEvents chkActive As System.Windows.Forms.CheckBox
	Public WithEvents FromDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents ToDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExport As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdNew As System.Windows.Forms.Button
	Public WithEvents cmdModify As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Line5 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP_NCPDUsual))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkRemain = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.FromDate = New System.Windows.Forms.MaskedTextBox()
        Me.ToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdModify = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Line5 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.VSFlexGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cboNoe = New System.Windows.Forms.ComboBox()
        Me.VSflexGrid2 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VSflexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.chkRemain)
        Me.Frame1.Controls.Add(Me.Check1)
        Me.Frame1.Controls.Add(Me.btnLookup)
        Me.Frame1.Controls.Add(Me.chkActive)
        Me.Frame1.Controls.Add(Me.FromDate)
        Me.Frame1.Controls.Add(Me.ToDate)
        Me.Frame1.Controls.Add(Me.Label)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 59)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(574, 103)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "محدوده مشاهده"
        '
        'chkRemain
        '
        Me.chkRemain.BackColor = System.Drawing.Color.Transparent
        Me.chkRemain.Checked = True
        Me.chkRemain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRemain.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRemain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRemain.Location = New System.Drawing.Point(425, 75)
        Me.chkRemain.Name = "chkRemain"
        Me.chkRemain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRemain.Size = New System.Drawing.Size(128, 22)
        Me.chkRemain.TabIndex = 7
        Me.chkRemain.Text = "مانده بزرگتر صفر"
        Me.chkRemain.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(539, 20)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.Size = New System.Drawing.Size(17, 17)
        Me.Check1.TabIndex = 20
        Me.Check1.UseVisualStyleBackColor = False
        '
        'btnLookup
        '
        Me.btnLookup.BackColor = System.Drawing.SystemColors.Control
        Me.btnLookup.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLookup.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnLookup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLookup.Image = CType(resources.GetObject("btnLookup.Image"), System.Drawing.Image)
        Me.btnLookup.Location = New System.Drawing.Point(26, 40)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLookup.Size = New System.Drawing.Size(113, 35)
        Me.btnLookup.TabIndex = 4
        Me.btnLookup.Text = "مشاهده"
        Me.btnLookup.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnLookup.UseVisualStyleBackColor = False
        '
        'chkActive
        '
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkActive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkActive.Location = New System.Drawing.Point(448, 48)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkActive.Size = New System.Drawing.Size(105, 17)
        Me.chkActive.TabIndex = 6
        Me.chkActive.Text = "اقلام فعال"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'FromDate
        '
        Me.FromDate.AllowPromptAsInput = False
        Me.FromDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.FromDate.Enabled = False
        Me.FromDate.Location = New System.Drawing.Point(381, 19)
        Me.FromDate.Mask = "####/##/##"
        Me.FromDate.Name = "FromDate"
        Me.FromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromDate.Size = New System.Drawing.Size(73, 22)
        Me.FromDate.TabIndex = 17
        '
        'ToDate
        '
        Me.ToDate.AllowPromptAsInput = False
        Me.ToDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.ToDate.Enabled = False
        Me.ToDate.Location = New System.Drawing.Point(266, 18)
        Me.ToDate.Mask = "####/##/##"
        Me.ToDate.Name = "ToDate"
        Me.ToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToDate.Size = New System.Drawing.Size(73, 22)
        Me.ToDate.TabIndex = 18
        '
        'Label
        '
        Me.Label.BackColor = System.Drawing.Color.Transparent
        Me.Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.Location = New System.Drawing.Point(492, 20)
        Me.Label.Name = "Label"
        Me.Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label.Size = New System.Drawing.Size(41, 17)
        Me.Label.TabIndex = 5
        Me.Label.Text = "تاريخ از"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(356, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(21, 17)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "تا"
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExport.Location = New System.Drawing.Point(603, 355)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExport.Size = New System.Drawing.Size(60, 25)
        Me.cmdExport.TabIndex = 15
        Me.cmdExport.Text = "چاپ"
        Me.cmdExport.UseVisualStyleBackColor = False
        Me.cmdExport.Visible = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(397, 389)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(75, 33)
        Me.cmdDel.TabIndex = 13
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(782, 389)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(75, 33)
        Me.cmdNew.TabIndex = 12
        Me.cmdNew.Text = "جديد"
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdModify
        '
        Me.cmdModify.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModify.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModify.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdModify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModify.Image = CType(resources.GetObject("cmdModify.Image"), System.Drawing.Image)
        Me.cmdModify.Location = New System.Drawing.Point(1060, 389)
        Me.cmdModify.Name = "cmdModify"
        Me.cmdModify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModify.Size = New System.Drawing.Size(75, 33)
        Me.cmdModify.TabIndex = 11
        Me.cmdModify.Text = "اصلاح"
        Me.cmdModify.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdModify.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(80, 389)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(75, 33)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(650, 357)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(41, 25)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "ثبت"
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Visible = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.Color.Transparent
        Me.Option2.Checked = True
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(524, 27)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Option2.Size = New System.Drawing.Size(66, 23)
        Me.Option2.TabIndex = 2
        Me.Option2.TabStop = True
        Me.Option2.Text = "كسور"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.Color.Transparent
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(531, 4)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Option1.Size = New System.Drawing.Size(59, 27)
        Me.Option1.TabIndex = 1
        Me.Option1.TabStop = True
        Me.Option1.Text = "مزايا"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(0, 0)
        Me.Picture1.TabIndex = 9
        Me.Picture1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(470, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(55, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "نوع"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line5
        '
        Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Location = New System.Drawing.Point(8, 8)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(1, 414)
        Me.Line5.TabIndex = 23
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.Color.Red
        Me.Line2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line2.ForeColor = System.Drawing.Color.Black
        Me.Line2.Location = New System.Drawing.Point(8, 171)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(687, 1)
        Me.Line2.TabIndex = 26
        Me.Line2.Text = "Line2"
        '
        'VSFlexGrid1
        '
        Me.VSFlexGrid1.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.VSFlexGrid1.BackColorAlternate = System.Drawing.SystemColors.GradientInactiveCaption
        Me.VSFlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.VSFlexGrid1.Cols = 4
        Me.VSFlexGrid1.ColumnInfo = "4,1,0,0,0,105,Columns:0{Width:35;Name:""RowId"";Caption:""رديف"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:66;Name:""PCode"";Caption:""كد پرسنلي"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:157;Name:""Lname"";Caption:""نام خانوادگي"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:90;Name:""Fname"";Capt" & _
            "ion:""نام"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.VSFlexGrid1.ExtendLastCol = True
        Me.VSFlexGrid1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.VSFlexGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.VSFlexGrid1.Location = New System.Drawing.Point(639, 18)
        Me.VSFlexGrid1.Name = "VSFlexGrid1"
        Me.VSFlexGrid1.NodeClosedPicture = Nothing
        Me.VSFlexGrid1.NodeOpenPicture = Nothing
        Me.VSFlexGrid1.OutlineCol = -1
        Me.VSFlexGrid1.Rows = 2
        Me.VSFlexGrid1.Size = New System.Drawing.Size(510, 144)
        Me.VSFlexGrid1.StyleInfo = resources.GetString("VSFlexGrid1.StyleInfo")
        Me.VSFlexGrid1.TabIndex = 27
        Me.VSFlexGrid1.TreeColor = System.Drawing.Color.DarkGray
        Me.VSFlexGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'cboNoe
        '
        Me.cboNoe.FormattingEnabled = True
        Me.cboNoe.Location = New System.Drawing.Point(193, 17)
        Me.cboNoe.Name = "cboNoe"
        Me.cboNoe.Size = New System.Drawing.Size(297, 22)
        Me.cboNoe.TabIndex = 28
        '
        'VSflexGrid2
        '
        Me.VSflexGrid2.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.VSflexGrid2.BackColorAlternate = System.Drawing.SystemColors.GradientInactiveCaption
        Me.VSflexGrid2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.VSflexGrid2.Cols = 12
        Me.VSflexGrid2.ColumnInfo = resources.GetString("VSflexGrid2.ColumnInfo")
        Me.VSflexGrid2.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.VSflexGrid2.ExtendLastCol = True
        Me.VSflexGrid2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.VSflexGrid2.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.VSflexGrid2.Location = New System.Drawing.Point(16, 175)
        Me.VSflexGrid2.Name = "VSflexGrid2"
        Me.VSflexGrid2.NodeClosedPicture = Nothing
        Me.VSflexGrid2.NodeOpenPicture = Nothing
        Me.VSflexGrid2.OutlineCol = -1
        Me.VSflexGrid2.Rows = 1
        Me.VSflexGrid2.Size = New System.Drawing.Size(1142, 207)
        Me.VSflexGrid2.StyleInfo = resources.GetString("VSflexGrid2.StyleInfo")
        Me.VSflexGrid2.TabIndex = 29
        Me.VSflexGrid2.TreeColor = System.Drawing.Color.DarkGray
        Me.VSflexGrid2.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmP_NCPDUsual
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1170, 427)
        Me.Controls.Add(Me.VSflexGrid2)
        Me.Controls.Add(Me.cboNoe)
        Me.Controls.Add(Me.VSFlexGrid1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdModify)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Line5)
        Me.Controls.Add(Me.Line2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmP_NCPDUsual"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مطالبات و ديون  پرسنل"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VSflexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VSFlexGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cboNoe As System.Windows.Forms.ComboBox
    Friend WithEvents VSflexGrid2 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
