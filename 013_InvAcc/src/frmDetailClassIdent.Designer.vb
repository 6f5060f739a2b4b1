<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetailClassIdent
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
	Public WithEvents cmdDetail As System.Windows.Forms.Button
	Public WithEvents cmdIns As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdMod As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetailClassIdent))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdDetail = New System.Windows.Forms.Button()
		Me.cmdIns = New System.Windows.Forms.Button()
		Me.cmdDel = New System.Windows.Forms.Button()
		Me.cmdMod = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.DataGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.AdcDGSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.AdcDG = New System.Windows.Forms.BindingNavigator(Me.components)
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.Label1 = New System.Windows.Forms.Label()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AdcDGSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AdcDG, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.AdcDG.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdDetail
		'
		Me.cmdDetail.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDetail.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDetail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdDetail.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDetail.Image = CType(resources.GetObject("cmdDetail.Image"), System.Drawing.Image)
		Me.cmdDetail.Location = New System.Drawing.Point(-1, 308)
		Me.cmdDetail.Name = "cmdDetail"
		Me.cmdDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDetail.Size = New System.Drawing.Size(424, 35)
		Me.cmdDetail.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.cmdDetail, "حسابهاي  تفصيل")
		Me.cmdDetail.UseVisualStyleBackColor = False
		'
		'cmdIns
		'
		Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
		Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
		Me.cmdIns.Location = New System.Drawing.Point(357, 269)
		Me.cmdIns.Name = "cmdIns"
		Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdIns.Size = New System.Drawing.Size(67, 33)
		Me.cmdIns.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.cmdIns, "درج قلم")
		Me.cmdIns.UseVisualStyleBackColor = False
		'
		'cmdDel
		'
		Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
		Me.cmdDel.Location = New System.Drawing.Point(270, 269)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDel.Size = New System.Drawing.Size(67, 33)
		Me.cmdDel.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف قلم")
		Me.cmdDel.UseVisualStyleBackColor = False
		'
		'cmdMod
		'
		Me.cmdMod.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMod.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMod.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdMod.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMod.Image = CType(resources.GetObject("cmdMod.Image"), System.Drawing.Image)
		Me.cmdMod.Location = New System.Drawing.Point(93, 269)
		Me.cmdMod.Name = "cmdMod"
		Me.cmdMod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMod.Size = New System.Drawing.Size(67, 33)
		Me.cmdMod.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmdMod, "اصلاح قلم")
		Me.cmdMod.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.Location = New System.Drawing.Point(5, 269)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(67, 33)
		Me.cmdExit.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'DataGrid1
		'
		Me.DataGrid1.AutoGenerateColumns = False
		Me.DataGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Solid
		Me.DataGrid1.Cols = 2
		Me.DataGrid1.ColumnInfo = resources.GetString("DataGrid1.ColumnInfo")
		Me.DataGrid1.DataSource = Me.AdcDGSource
		Me.DataGrid1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
		Me.DataGrid1.ExtendLastCol = True
		Me.DataGrid1.FixedCols = 0
		Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.DataGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.DataGrid1.Location = New System.Drawing.Point(0, 31)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.NodeClosedPicture = Nothing
		Me.DataGrid1.NodeOpenPicture = Nothing
		Me.DataGrid1.OutlineCol = -1
		Me.DataGrid1.Rows = 1
		Me.DataGrid1.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.[False]
		Me.DataGrid1.Size = New System.Drawing.Size(424, 212)
		Me.DataGrid1.StyleInfo = resources.GetString("DataGrid1.StyleInfo")
		Me.DataGrid1.TabIndex = 6
		Me.DataGrid1.TreeColor = System.Drawing.Color.DarkGray
		Me.DataGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
		'
		'AdcDGSource
		'
		'
		'AdcDG
		'
		Me.AdcDG.AddNewItem = Nothing
		Me.AdcDG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AdcDG.BackColor = System.Drawing.Color.Tan
		Me.AdcDG.BindingSource = Me.AdcDGSource
		Me.AdcDG.CanOverflow = False
		Me.AdcDG.CountItem = Me.BindingNavigatorCountItem
		Me.AdcDG.CountItemFormat = "از {0}"
		Me.AdcDG.DeleteItem = Nothing
		Me.AdcDG.Dock = System.Windows.Forms.DockStyle.None
		Me.AdcDG.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.AdcDG.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.AdcDG.Location = New System.Drawing.Point(3, 246)
		Me.AdcDG.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.AdcDG.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.AdcDG.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.AdcDG.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.AdcDG.Name = "AdcDG"
		Me.AdcDG.PositionItem = Me.BindingNavigatorPositionItem
		Me.AdcDG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AdcDG.Size = New System.Drawing.Size(197, 25)
		Me.AdcDG.Stretch = True
		Me.AdcDG.TabIndex = 7
		Me.AdcDG.Text = "BindingNavigator1"
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 17)
		Me.BindingNavigatorCountItem.Text = "از {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		'
		'BindingNavigatorMoveFirstItem
		'
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		'
		'BindingNavigatorMovePreviousItem
		'
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		'
		'BindingNavigatorSeparator
		'
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 20)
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
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 20)
		'
		'BindingNavigatorMoveNextItem
		'
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		'
		'BindingNavigatorMoveLastItem
		'
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		'
		'BindingNavigatorSeparator2
		'
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 20)
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.Location = New System.Drawing.Point(180, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(77, 13)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "طبقات تفضیل"
		'
		'frmDetailClassIdent
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(436, 351)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.AdcDG)
		Me.Controls.Add(Me.DataGrid1)
		Me.Controls.Add(Me.cmdDetail)
		Me.Controls.Add(Me.cmdIns)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.cmdMod)
		Me.Controls.Add(Me.cmdExit)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(151, 153)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDetailClassIdent"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "معرفي طبقات تفصیل"
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AdcDGSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AdcDG, System.ComponentModel.ISupportInitialize).EndInit()
		Me.AdcDG.ResumeLayout(False)
		Me.AdcDG.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents DataGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents AdcDG As System.Windows.Forms.BindingNavigator
	Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
	Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents AdcDGSource As System.Windows.Forms.BindingSource
	Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
