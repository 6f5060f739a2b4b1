<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObsrvIntDaily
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
	Public WithEvents SumCred As System.Windows.Forms.TextBox
	Public WithEvents SumDebt As System.Windows.Forms.TextBox
	Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
	Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents SFinYear As System.Windows.Forms.MaskedTextBox
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents EFinYear As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdShowDoc As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObsrvIntDaily))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SSFrame1 = New System.Windows.Forms.GroupBox()
		Me.SumCred = New System.Windows.Forms.TextBox()
		Me.SumDebt = New System.Windows.Forms.TextBox()
		Me.SSFrame2 = New System.Windows.Forms.GroupBox()
		Me.FinancYear = New System.Windows.Forms.TextBox()
		Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
		Me.SFinYear = New System.Windows.Forms.MaskedTextBox()
		Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
		Me.EFinYear = New System.Windows.Forms.MaskedTextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cmdShowDoc = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.adcIntDailySource = New System.Windows.Forms.BindingSource(components)
		Me.adcIntDaily = New System.Windows.Forms.BindingNavigator(components)
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.DailyGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.SSFrame1.SuspendLayout()
		Me.SSFrame2.SuspendLayout()
		CType(Me.adcIntDailySource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.adcIntDaily, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.adcIntDaily.SuspendLayout()
		CType(Me.DailyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SSFrame1
		'
		Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame1.Controls.Add(Me.SumCred)
		Me.SSFrame1.Controls.Add(Me.SumDebt)
		Me.SSFrame1.Enabled = False
		Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame1.Location = New System.Drawing.Point(0, 192)
		Me.SSFrame1.Name = "SSFrame1"
		Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame1.Size = New System.Drawing.Size(305, 41)
		Me.SSFrame1.TabIndex = 5
		Me.SSFrame1.TabStop = False
		Me.SSFrame1.Text = "جمع "
		'
		'SumCred
		'
		Me.SumCred.AcceptsReturn = True
		Me.SumCred.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.SumCred.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumCred.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SumCred.Location = New System.Drawing.Point(16, 16)
		Me.SumCred.MaxLength = 0
		Me.SumCred.Name = "SumCred"
		Me.SumCred.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumCred.Size = New System.Drawing.Size(129, 20)
		Me.SumCred.TabIndex = 13
		Me.SumCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SumDebt
		'
		Me.SumDebt.AcceptsReturn = True
		Me.SumDebt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.SumDebt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumDebt.ForeColor = System.Drawing.Color.Black
		Me.SumDebt.Location = New System.Drawing.Point(152, 16)
		Me.SumDebt.MaxLength = 0
		Me.SumDebt.Name = "SumDebt"
		Me.SumDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumDebt.Size = New System.Drawing.Size(129, 20)
		Me.SumDebt.TabIndex = 12
		Me.SumDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SSFrame2
		'
		Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame2.Controls.Add(Me.FinancYear)
		Me.SSFrame2.Controls.Add(Me.SDocDate)
		Me.SSFrame2.Controls.Add(Me.SFinYear)
		Me.SSFrame2.Controls.Add(Me.EDocDate)
		Me.SSFrame2.Controls.Add(Me.EFinYear)
		Me.SSFrame2.Controls.Add(Me.Label1)
		Me.SSFrame2.Controls.Add(Me.Label3)
		Me.SSFrame2.Controls.Add(Me.Label4)
		Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame2.Location = New System.Drawing.Point(0, 0)
		Me.SSFrame2.Name = "SSFrame2"
		Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame2.Size = New System.Drawing.Size(601, 57)
		Me.SSFrame2.TabIndex = 6
		Me.SSFrame2.TabStop = False
		Me.SSFrame2.Text = "محدوده مشاهده"
		'
		'FinancYear
		'
		Me.FinancYear.AcceptsReturn = True
		Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
		Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FinancYear.Location = New System.Drawing.Point(480, 24)
		Me.FinancYear.MaxLength = 4
		Me.FinancYear.Name = "FinancYear"
		Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FinancYear.Size = New System.Drawing.Size(41, 21)
		Me.FinancYear.TabIndex = 0
		'
		'SDocDate
		'
		Me.SDocDate.AllowPromptAsInput = False
		Me.SDocDate.Location = New System.Drawing.Point(272, 24)
		Me.SDocDate.Mask = "/##/##"
		Me.SDocDate.Name = "SDocDate"
		Me.SDocDate.Size = New System.Drawing.Size(49, 20)
		Me.SDocDate.TabIndex = 1
		'
		'SFinYear
		'
		Me.SFinYear.AllowPromptAsInput = False
		Me.SFinYear.Enabled = False
		Me.SFinYear.ForeColor = System.Drawing.Color.Black
		Me.SFinYear.Location = New System.Drawing.Point(232, 24)
		Me.SFinYear.Mask = "####"
		Me.SFinYear.Name = "SFinYear"
		Me.SFinYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.SFinYear.Size = New System.Drawing.Size(41, 20)
		Me.SFinYear.TabIndex = 9
		Me.SFinYear.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'EDocDate
		'
		Me.EDocDate.AllowPromptAsInput = False
		Me.EDocDate.Location = New System.Drawing.Point(64, 24)
		Me.EDocDate.Mask = "/##/##"
		Me.EDocDate.Name = "EDocDate"
		Me.EDocDate.Size = New System.Drawing.Size(49, 20)
		Me.EDocDate.TabIndex = 2
		'
		'EFinYear
		'
		Me.EFinYear.AllowPromptAsInput = False
		Me.EFinYear.Enabled = False
		Me.EFinYear.ForeColor = System.Drawing.Color.Black
		Me.EFinYear.Location = New System.Drawing.Point(24, 24)
		Me.EFinYear.Mask = "####"
		Me.EFinYear.Name = "EFinYear"
		Me.EFinYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.EFinYear.Size = New System.Drawing.Size(41, 20)
		Me.EFinYear.TabIndex = 7
		Me.EFinYear.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(528, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(67, 17)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = ": سال مالي"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(328, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(57, 17)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = ": ازتاريخ"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(120, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(57, 17)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = ": تاتاريخ"
		'
		'cmdShowDoc
		'
		Me.cmdShowDoc.BackColor = System.Drawing.SystemColors.Control
		Me.cmdShowDoc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdShowDoc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdShowDoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdShowDoc.Location = New System.Drawing.Point(465, 200)
		Me.cmdShowDoc.Name = "cmdShowDoc"
		Me.cmdShowDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdShowDoc.Size = New System.Drawing.Size(112, 33)
		Me.cmdShowDoc.TabIndex = 3
		Me.cmdShowDoc.Text = "مشاهده سند"
		Me.cmdShowDoc.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(344, 200)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 33)
		Me.cmdExit.TabIndex = 4
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'adcIntDaily
		'
		Me.adcIntDaily.AddNewItem = Nothing
		Me.adcIntDaily.AutoSize = False
		Me.adcIntDaily.BindingSource = Me.adcIntDailySource
		Me.adcIntDaily.CountItem = Me.BindingNavigatorCountItem
		Me.adcIntDaily.DeleteItem = Nothing
		Me.adcIntDaily.Dock = System.Windows.Forms.DockStyle.None
		Me.adcIntDaily.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.adcIntDaily.Location = New System.Drawing.Point(7, 165)
		Me.adcIntDaily.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.adcIntDaily.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.adcIntDaily.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.adcIntDaily.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.adcIntDaily.Name = "adcIntDaily"
		Me.adcIntDaily.PositionItem = Me.BindingNavigatorPositionItem
		Me.adcIntDaily.Size = New System.Drawing.Size(590, 22)
		Me.adcIntDaily.TabIndex = 27
		Me.adcIntDaily.Text = "BindingNavigator1"
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 19)
		Me.BindingNavigatorCountItem.Text = "of {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		'
		'BindingNavigatorMoveFirstItem
		'
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		'
		'BindingNavigatorMovePreviousItem
		'
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		'
		'BindingNavigatorSeparator
		'
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 22)
		'
		'BindingNavigatorPositionItem
		'
		Me.BindingNavigatorPositionItem.AccessibleName = "Position"
		Me.BindingNavigatorPositionItem.AutoSize = False
		Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
		Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
		Me.BindingNavigatorPositionItem.Text = "0"
		Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
		'
		'BindingNavigatorSeparator1
		'
		Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 22)
		'
		'BindingNavigatorMoveNextItem
		'
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		'
		'BindingNavigatorMoveLastItem
		'
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 19)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		'
		'BindingNavigatorSeparator2
		'
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 22)
		'
		'DailyGrid
		'
		Me.DailyGrid.AutoGenerateColumns = False
		Me.DailyGrid.Cols = 6
		Me.DailyGrid.ColumnInfo = resources.GetString("DailyGrid.ColumnInfo")
		Me.DailyGrid.DataSource = Me.adcIntDailySource
		Me.DailyGrid.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.DailyGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.DailyGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.DailyGrid.Location = New System.Drawing.Point(4, 52)
		Me.DailyGrid.Name = "DailyGrid"
		Me.DailyGrid.NodeClosedPicture = Nothing
		Me.DailyGrid.NodeOpenPicture = Nothing
		Me.DailyGrid.OutlineCol = -1
		Me.DailyGrid.Rows = 1
		Me.DailyGrid.Size = New System.Drawing.Size(593, 107)
		Me.DailyGrid.StyleInfo = resources.GetString("DailyGrid.StyleInfo")
		Me.DailyGrid.TabIndex = 26
		Me.DailyGrid.TreeColor = System.Drawing.Color.DarkGray
		'
		'frmObsrvIntDaily
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(601, 238)
		Me.ControlBox = False
		Me.Controls.Add(Me.adcIntDaily)
		Me.Controls.Add(Me.DailyGrid)
		Me.Controls.Add(Me.SSFrame1)
		Me.Controls.Add(Me.SSFrame2)
		Me.Controls.Add(Me.cmdShowDoc)
		Me.Controls.Add(Me.cmdExit)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(46, 110)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmObsrvIntDaily"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "مشاهده دفتر روزنامه"
		Me.SSFrame1.ResumeLayout(False)
		Me.SSFrame1.PerformLayout()
		Me.SSFrame2.ResumeLayout(False)
		Me.SSFrame2.PerformLayout()
		CType(Me.adcIntDailySource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcIntDaily, System.ComponentModel.ISupportInitialize).EndInit()
		Me.adcIntDaily.ResumeLayout(False)
		Me.adcIntDaily.PerformLayout()
		CType(Me.DailyGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents adcIntDailySource As System.Windows.Forms.BindingSource
	Friend WithEvents adcIntDaily As System.Windows.Forms.BindingNavigator
	Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
	Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents DailyGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
