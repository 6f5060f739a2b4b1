<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTotalDoc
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
	Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents cmdLoad As System.Windows.Forms.Button
	Public WithEvents totalno As System.Windows.Forms.TextBox
	Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
	Public WithEvents StartDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents End_Date As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdshowdoc As System.Windows.Forms.Button
	Public WithEvents cmdsave As System.Windows.Forms.Button
	Public WithEvents cmdexit As System.Windows.Forms.Button
	Public WithEvents cmdshowtot As System.Windows.Forms.Button
	Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
	Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTotalDoc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.totalno = New System.Windows.Forms.TextBox()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me.StartDate = New System.Windows.Forms.MaskedTextBox()
        Me.End_Date = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me.cmdshowdoc = New System.Windows.Forms.Button()
        Me.cmdsave = New System.Windows.Forms.Button()
        Me.cmdexit = New System.Windows.Forms.Button()
        Me.cmdshowtot = New System.Windows.Forms.Button()
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SSFrame1.SuspendLayout()
        Me.SSFrame2.SuspendLayout()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdLoad
        '
        Me.cmdLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoad.Image = CType(resources.GetObject("cmdLoad.Image"), System.Drawing.Image)
        Me.cmdLoad.Location = New System.Drawing.Point(8, 36)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoad.Size = New System.Drawing.Size(54, 31)
        Me.cmdLoad.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdLoad, "بازيابي")
        Me.cmdLoad.UseVisualStyleBackColor = False
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Enabled = False
        Me.FinancYear.ForeColor = System.Drawing.Color.Blue
        Me.FinancYear.Location = New System.Drawing.Point(376, 10)
        Me.FinancYear.MaxLength = 5
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(41, 20)
        Me.FinancYear.TabIndex = 0
        Me.FinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.cmdLoad)
        Me.SSFrame1.Controls.Add(Me.FinancYear)
        Me.SSFrame1.Controls.Add(Me.totalno)
        Me.SSFrame1.Controls.Add(Me._Option1_1)
        Me.SSFrame1.Controls.Add(Me._Option1_0)
        Me.SSFrame1.Controls.Add(Me.StartDate)
        Me.SSFrame1.Controls.Add(Me.End_Date)
        Me.SSFrame1.Controls.Add(Me.Label1)
        Me.SSFrame1.Controls.Add(Me.Label4)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Controls.Add(Me.Label2)
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 8)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(505, 72)
        Me.SSFrame1.TabIndex = 4
        Me.SSFrame1.TabStop = False
        '
        'totalno
        '
        Me.totalno.AcceptsReturn = True
        Me.totalno.BackColor = System.Drawing.Color.White
        Me.totalno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totalno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.totalno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.totalno.ForeColor = System.Drawing.Color.Blue
        Me.totalno.Location = New System.Drawing.Point(376, 40)
        Me.totalno.MaxLength = 5
        Me.totalno.Name = "totalno"
        Me.totalno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalno.Size = New System.Drawing.Size(41, 20)
        Me.totalno.TabIndex = 15
        Me.totalno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Option1_1
        '
        Me._Option1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Option1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
        Me._Option1_1.Location = New System.Drawing.Point(8, 13)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Option1_1.Size = New System.Drawing.Size(194, 17)
        Me._Option1_1.TabIndex = 14
        Me._Option1_1.TabStop = True
        Me._Option1_1.Text = "به تفكيك‌نوع‌,سيستم,صادركننده"
        Me._Option1_1.UseVisualStyleBackColor = False
        '
        '_Option1_0
        '
        Me._Option1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_0.Checked = True
        Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Option1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
        Me._Option1_0.Location = New System.Drawing.Point(208, 13)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Option1_0.Size = New System.Drawing.Size(153, 17)
        Me._Option1_0.TabIndex = 13
        Me._Option1_0.TabStop = True
        Me._Option1_0.Text = "به تفكيك سند موقت"
        Me._Option1_0.UseVisualStyleBackColor = False
        '
        'StartDate
        '
        Me.StartDate.AllowPromptAsInput = False
        Me.StartDate.Enabled = False
        Me.StartDate.ForeColor = System.Drawing.Color.Black
        Me.StartDate.Location = New System.Drawing.Point(236, 39)
        Me.StartDate.Mask = "####/##/##"
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(73, 20)
        Me.StartDate.TabIndex = 1
        '
        'End_Date
        '
        Me.End_Date.AllowPromptAsInput = False
        Me.End_Date.Location = New System.Drawing.Point(87, 39)
        Me.End_Date.Mask = "####/##/##"
        Me.End_Date.Name = "End_Date"
        Me.End_Date.Size = New System.Drawing.Size(79, 20)
        Me.End_Date.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(418, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "شماره سند كل :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(419, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = ": سال مالي "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(172, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = ": تاتاريخ "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(312, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(58, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = ": ازتاريخ "
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.cmdshowdoc)
        Me.SSFrame2.Controls.Add(Me.cmdsave)
        Me.SSFrame2.Controls.Add(Me.cmdexit)
        Me.SSFrame2.Controls.Add(Me.cmdshowtot)
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(0, 288)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(505, 59)
        Me.SSFrame2.TabIndex = 8
        Me.SSFrame2.TabStop = False
        '
        'cmdshowdoc
        '
        Me.cmdshowdoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdshowdoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdshowdoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdshowdoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshowdoc.Image = CType(resources.GetObject("cmdshowdoc.Image"), System.Drawing.Image)
        Me.cmdshowdoc.Location = New System.Drawing.Point(398, 16)
        Me.cmdshowdoc.Name = "cmdshowdoc"
        Me.cmdshowdoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdshowdoc.Size = New System.Drawing.Size(98, 36)
        Me.cmdshowdoc.TabIndex = 9
        Me.cmdshowdoc.Text = "مشاهده سند"
        Me.cmdshowdoc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdshowdoc.UseVisualStyleBackColor = False
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdsave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdsave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdsave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdsave.Image = CType(resources.GetObject("cmdsave.Image"), System.Drawing.Image)
        Me.cmdsave.Location = New System.Drawing.Point(86, 15)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdsave.Size = New System.Drawing.Size(65, 36)
        Me.cmdsave.TabIndex = 11
        Me.cmdsave.Text = "تاييد"
        Me.cmdsave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdsave.UseVisualStyleBackColor = False
        '
        'cmdexit
        '
        Me.cmdexit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdexit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdexit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexit.Image = CType(resources.GetObject("cmdexit.Image"), System.Drawing.Image)
        Me.cmdexit.Location = New System.Drawing.Point(15, 15)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexit.Size = New System.Drawing.Size(65, 36)
        Me.cmdexit.TabIndex = 12
        Me.cmdexit.Text = "خروج"
        Me.cmdexit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdexit.UseVisualStyleBackColor = False
        '
        'cmdshowtot
        '
        Me.cmdshowtot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdshowtot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdshowtot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdshowtot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshowtot.Image = CType(resources.GetObject("cmdshowtot.Image"), System.Drawing.Image)
        Me.cmdshowtot.Location = New System.Drawing.Point(294, 15)
        Me.cmdshowtot.Name = "cmdshowtot"
        Me.cmdshowtot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdshowtot.Size = New System.Drawing.Size(98, 36)
        Me.cmdshowtot.TabIndex = 10
        Me.cmdshowtot.Text = "مشاهده سند كل"
        Me.cmdshowtot.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdshowtot.UseVisualStyleBackColor = False
        '
        'fgList
        '
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 7
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(8, 86)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 1
        Me.fgList.Size = New System.Drawing.Size(488, 196)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 18
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmTotalDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(505, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me.SSFrame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(69, 123)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTotalDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ثبت در دفاتر قانوني"
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        Me.SSFrame2.ResumeLayout(False)
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
