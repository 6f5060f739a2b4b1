<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDetaiLogicStock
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
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents GoodName As System.Windows.Forms.Label
	Public WithEvents SumCompAdd As System.Windows.Forms.Label
	Public WithEvents SumAmountAdd As System.Windows.Forms.Label
	Public WithEvents Line8 As System.Windows.Forms.Label
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line5 As System.Windows.Forms.Label
	Public WithEvents SumCompSub As System.Windows.Forms.Label
	Public WithEvents SumAmountSub As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetaiLogicStock))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtGoodCode = New System.Windows.Forms.TextBox()
		Me.GoodName = New System.Windows.Forms.Label()
		Me.SumCompAdd = New System.Windows.Forms.Label()
		Me.SumAmountAdd = New System.Windows.Forms.Label()
		Me.Line8 = New System.Windows.Forms.Label()
		Me.Line7 = New System.Windows.Forms.Label()
		Me.Line6 = New System.Windows.Forms.Label()
		Me.Line5 = New System.Windows.Forms.Label()
		Me.SumCompSub = New System.Windows.Forms.Label()
		Me.SumAmountSub = New System.Windows.Forms.Label()
		Me.Line4 = New System.Windows.Forms.Label()
		Me.Line3 = New System.Windows.Forms.Label()
		Me.Line2 = New System.Windows.Forms.Label()
		Me.Line1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.fgStockSub = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.fgStockAdd = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		CType(Me.fgStockSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgStockAdd, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'txtGoodCode
		'
		Me.txtGoodCode.AcceptsReturn = True
		Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodCode.Enabled = False
		Me.txtGoodCode.ForeColor = System.Drawing.Color.Red
		Me.txtGoodCode.Location = New System.Drawing.Point(440, 0)
		Me.txtGoodCode.MaxLength = 0
		Me.txtGoodCode.Name = "txtGoodCode"
		Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGoodCode.Size = New System.Drawing.Size(89, 20)
		Me.txtGoodCode.TabIndex = 5
		Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'GoodName
		'
		Me.GoodName.BackColor = System.Drawing.SystemColors.Control
		Me.GoodName.Cursor = System.Windows.Forms.Cursors.Default
		Me.GoodName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.GoodName.ForeColor = System.Drawing.Color.Red
		Me.GoodName.Location = New System.Drawing.Point(16, 0)
		Me.GoodName.Name = "GoodName"
		Me.GoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GoodName.Size = New System.Drawing.Size(425, 17)
		Me.GoodName.TabIndex = 10
		Me.GoodName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'SumCompAdd
		'
		Me.SumCompAdd.BackColor = System.Drawing.SystemColors.Control
		Me.SumCompAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.SumCompAdd.ForeColor = System.Drawing.Color.Blue
		Me.SumCompAdd.Location = New System.Drawing.Point(24, 296)
		Me.SumCompAdd.Name = "SumCompAdd"
		Me.SumCompAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumCompAdd.Size = New System.Drawing.Size(65, 17)
		Me.SumCompAdd.TabIndex = 9
		Me.SumCompAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'SumAmountAdd
		'
		Me.SumAmountAdd.BackColor = System.Drawing.SystemColors.Control
		Me.SumAmountAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.SumAmountAdd.ForeColor = System.Drawing.Color.Red
		Me.SumAmountAdd.Location = New System.Drawing.Point(104, 296)
		Me.SumAmountAdd.Name = "SumAmountAdd"
		Me.SumAmountAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumAmountAdd.Size = New System.Drawing.Size(65, 17)
		Me.SumAmountAdd.TabIndex = 8
		Me.SumAmountAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Line8
		'
		Me.Line8.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line8.Location = New System.Drawing.Point(16, 320)
		Me.Line8.Name = "Line8"
		Me.Line8.Size = New System.Drawing.Size(160, 1)
		Me.Line8.TabIndex = 11
		'
		'Line7
		'
		Me.Line7.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line7.Location = New System.Drawing.Point(16, 288)
		Me.Line7.Name = "Line7"
		Me.Line7.Size = New System.Drawing.Size(1, 32)
		Me.Line7.TabIndex = 12
		'
		'Line6
		'
		Me.Line6.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line6.Location = New System.Drawing.Point(96, 288)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(1, 32)
		Me.Line6.TabIndex = 13
		'
		'Line5
		'
		Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line5.Location = New System.Drawing.Point(176, 288)
		Me.Line5.Name = "Line5"
		Me.Line5.Size = New System.Drawing.Size(1, 32)
		Me.Line5.TabIndex = 14
		'
		'SumCompSub
		'
		Me.SumCompSub.BackColor = System.Drawing.SystemColors.Control
		Me.SumCompSub.Cursor = System.Windows.Forms.Cursors.Default
		Me.SumCompSub.ForeColor = System.Drawing.Color.Blue
		Me.SumCompSub.Location = New System.Drawing.Point(24, 144)
		Me.SumCompSub.Name = "SumCompSub"
		Me.SumCompSub.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumCompSub.Size = New System.Drawing.Size(65, 17)
		Me.SumCompSub.TabIndex = 7
		Me.SumCompSub.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'SumAmountSub
		'
		Me.SumAmountSub.BackColor = System.Drawing.SystemColors.Control
		Me.SumAmountSub.Cursor = System.Windows.Forms.Cursors.Default
		Me.SumAmountSub.ForeColor = System.Drawing.Color.Red
		Me.SumAmountSub.Location = New System.Drawing.Point(104, 144)
		Me.SumAmountSub.Name = "SumAmountSub"
		Me.SumAmountSub.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumAmountSub.Size = New System.Drawing.Size(65, 17)
		Me.SumAmountSub.TabIndex = 6
		Me.SumAmountSub.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Line4
		'
		Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line4.Location = New System.Drawing.Point(96, 136)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(1, 32)
		Me.Line4.TabIndex = 15
		'
		'Line3
		'
		Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line3.Location = New System.Drawing.Point(16, 136)
		Me.Line3.Name = "Line3"
		Me.Line3.Size = New System.Drawing.Size(1, 32)
		Me.Line3.TabIndex = 16
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line2.Location = New System.Drawing.Point(16, 168)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(160, 1)
		Me.Line2.TabIndex = 17
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(176, 136)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(1, 32)
		Me.Line1.TabIndex = 18
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(544, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(46, 13)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "كد كالا : "
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(408, 152)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(198, 13)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "مبناهاي افزايش دهنده موجودي منطقي :"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label1.Location = New System.Drawing.Point(408, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(195, 13)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "مبناهاي كاهش دهنده موجودي منطقي :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'fgStockSub
		'
		Me.fgStockSub.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.fgStockSub.Cols = 7
		Me.fgStockSub.ColumnInfo = resources.GetString("fgStockSub.ColumnInfo")
		Me.fgStockSub.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fgStockSub.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.fgStockSub.ExtendLastCol = True
		Me.fgStockSub.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.fgStockSub.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgStockSub.Location = New System.Drawing.Point(12, 48)
		Me.fgStockSub.Name = "fgStockSub"
		Me.fgStockSub.NodeClosedPicture = Nothing
		Me.fgStockSub.NodeOpenPicture = Nothing
		Me.fgStockSub.OutlineCol = -1
		Me.fgStockSub.Rows = 2
		Me.fgStockSub.Size = New System.Drawing.Size(588, 93)
		Me.fgStockSub.StyleInfo = resources.GetString("fgStockSub.StyleInfo")
		Me.fgStockSub.TabIndex = 19
		Me.fgStockSub.TreeColor = System.Drawing.Color.DarkGray
		Me.fgStockSub.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'fgStockAdd
		'
		Me.fgStockAdd.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.fgStockAdd.Cols = 7
		Me.fgStockAdd.ColumnInfo = resources.GetString("fgStockAdd.ColumnInfo")
		Me.fgStockAdd.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fgStockAdd.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.fgStockAdd.ExtendLastCol = True
		Me.fgStockAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.fgStockAdd.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgStockAdd.Location = New System.Drawing.Point(12, 180)
		Me.fgStockAdd.Name = "fgStockAdd"
		Me.fgStockAdd.NodeClosedPicture = Nothing
		Me.fgStockAdd.NodeOpenPicture = Nothing
		Me.fgStockAdd.OutlineCol = -1
		Me.fgStockAdd.Rows = 2
		Me.fgStockAdd.Size = New System.Drawing.Size(587, 113)
		Me.fgStockAdd.StyleInfo = resources.GetString("fgStockAdd.StyleInfo")
		Me.fgStockAdd.TabIndex = 20
		Me.fgStockAdd.TreeColor = System.Drawing.Color.DarkGray
		Me.fgStockAdd.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'frmDetaiLogicStock
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(611, 328)
		Me.Controls.Add(Me.fgStockAdd)
		Me.Controls.Add(Me.fgStockSub)
		Me.Controls.Add(Me.txtGoodCode)
		Me.Controls.Add(Me.GoodName)
		Me.Controls.Add(Me.SumCompAdd)
		Me.Controls.Add(Me.SumAmountAdd)
		Me.Controls.Add(Me.Line8)
		Me.Controls.Add(Me.Line7)
		Me.Controls.Add(Me.Line6)
		Me.Controls.Add(Me.Line5)
		Me.Controls.Add(Me.SumCompSub)
		Me.Controls.Add(Me.SumAmountSub)
		Me.Controls.Add(Me.Line4)
		Me.Controls.Add(Me.Line3)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDetaiLogicStock"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "جزييات موجودي منطقي براي كد كالاي"
		CType(Me.fgStockSub, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgStockAdd, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents fgStockSub As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents fgStockAdd As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
