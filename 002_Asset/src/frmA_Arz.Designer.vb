<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmA_Arz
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
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdRefresh As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents picButtons As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmA_Arz))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.picButtons = New System.Windows.Forms.Panel()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.cmdRefresh = New System.Windows.Forms.Button()
		Me.cmdDelete = New System.Windows.Forms.Button()
		Me.cmdUpdate = New System.Windows.Forms.Button()
		Me.cmdAdd = New System.Windows.Forms.Button()
		Me.datPrimaryRSSource = New System.Windows.Forms.BindingSource(components)
		Me.datPrimaryRS = New System.Windows.Forms.BindingNavigator(components)
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.grdDataGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.picButtons.SuspendLayout()
		CType(Me.datPrimaryRSSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.datPrimaryRS.SuspendLayout()
		CType(Me.grdDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'picButtons
		'
		Me.picButtons.BackColor = System.Drawing.SystemColors.Control
		Me.picButtons.Controls.Add(Me.cmdClose)
		Me.picButtons.Controls.Add(Me.cmdRefresh)
		Me.picButtons.Controls.Add(Me.cmdDelete)
		Me.picButtons.Controls.Add(Me.cmdUpdate)
		Me.picButtons.Controls.Add(Me.cmdAdd)
		Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
		Me.picButtons.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.picButtons.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picButtons.Location = New System.Drawing.Point(0, 257)
		Me.picButtons.Name = "picButtons"
		Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picButtons.Size = New System.Drawing.Size(383, 46)
		Me.picButtons.TabIndex = 1
		Me.picButtons.TabStop = True
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
		Me.cmdClose.Location = New System.Drawing.Point(4, 7)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(68, 30)
		Me.cmdClose.TabIndex = 6
		Me.cmdClose.Text = "خروج"
		Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdRefresh
		'
		Me.cmdRefresh.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
		Me.cmdRefresh.Location = New System.Drawing.Point(235, 7)
		Me.cmdRefresh.Name = "cmdRefresh"
		Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRefresh.Size = New System.Drawing.Size(68, 30)
		Me.cmdRefresh.TabIndex = 5
		Me.cmdRefresh.Text = "بازيابي"
		Me.cmdRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdRefresh.UseVisualStyleBackColor = False
		'
		'cmdDelete
		'
		Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
		Me.cmdDelete.Location = New System.Drawing.Point(158, 7)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDelete.Size = New System.Drawing.Size(68, 30)
		Me.cmdDelete.TabIndex = 4
		Me.cmdDelete.Text = "حذف"
		Me.cmdDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdDelete.UseVisualStyleBackColor = False
		'
		'cmdUpdate
		'
		Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
		Me.cmdUpdate.Location = New System.Drawing.Point(81, 7)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUpdate.Size = New System.Drawing.Size(68, 30)
		Me.cmdUpdate.TabIndex = 3
		Me.cmdUpdate.Text = "ويرايش"
		Me.cmdUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdUpdate.UseVisualStyleBackColor = False
		'
		'cmdAdd
		'
		Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
		Me.cmdAdd.Location = New System.Drawing.Point(312, 7)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd.Size = New System.Drawing.Size(68, 30)
		Me.cmdAdd.TabIndex = 2
		Me.cmdAdd.Text = "اضافه"
		Me.cmdAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdAdd.UseVisualStyleBackColor = False
		'
		'datPrimaryRS
		'
		Me.datPrimaryRS.AddNewItem = Nothing
		Me.datPrimaryRS.AutoSize = False
		Me.datPrimaryRS.BindingSource = Me.datPrimaryRSSource
		Me.datPrimaryRS.CountItem = Me.BindingNavigatorCountItem
		Me.datPrimaryRS.DeleteItem = Nothing
		Me.datPrimaryRS.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.datPrimaryRS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.datPrimaryRS.Location = New System.Drawing.Point(0, 231)
		Me.datPrimaryRS.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.datPrimaryRS.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.datPrimaryRS.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.datPrimaryRS.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.datPrimaryRS.Name = "datPrimaryRS"
		Me.datPrimaryRS.PositionItem = Me.BindingNavigatorPositionItem
		Me.datPrimaryRS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.datPrimaryRS.Size = New System.Drawing.Size(383, 26)
		Me.datPrimaryRS.Stretch = True
		Me.datPrimaryRS.TabIndex = 3
		Me.datPrimaryRS.Text = "BindingNavigator1"
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 23)
		Me.BindingNavigatorCountItem.Text = "of {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		'
		'BindingNavigatorMoveFirstItem
		'
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 23)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		'
		'BindingNavigatorMovePreviousItem
		'
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 23)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		'
		'BindingNavigatorSeparator
		'
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 26)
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
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 26)
		'
		'BindingNavigatorMoveNextItem
		'
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 23)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		'
		'BindingNavigatorMoveLastItem
		'
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 23)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		'
		'BindingNavigatorSeparator2
		'
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
		'
		'grdDataGrid
		'
		Me.grdDataGrid.AutoGenerateColumns = False
		Me.grdDataGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.grdDataGrid.Cols = 3
		Me.grdDataGrid.ColumnInfo = "3,0,0,0,0,90,Columns:0{Width:77;Name:""ACode"";Caption:""کد"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:171;Name:""AName"";Captio" & _
	"n:""نام"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:""APrice"";Caption:""ارزش ریالی"";Style:""DataType:System.Double;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
		Me.grdDataGrid.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.grdDataGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.grdDataGrid.ExtendLastCol = True
		Me.grdDataGrid.FixedCols = 0
		Me.grdDataGrid.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.grdDataGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.grdDataGrid.Location = New System.Drawing.Point(17, 12)
		Me.grdDataGrid.Name = "grdDataGrid"
		Me.grdDataGrid.NodeClosedPicture = Nothing
		Me.grdDataGrid.NodeOpenPicture = Nothing
		Me.grdDataGrid.OutlineCol = -1
		Me.grdDataGrid.Size = New System.Drawing.Size(354, 206)
		Me.grdDataGrid.StyleInfo = resources.GetString("grdDataGrid.StyleInfo")
		Me.grdDataGrid.TabIndex = 4
		Me.grdDataGrid.TreeColor = System.Drawing.Color.DarkGray
		Me.grdDataGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
		'
		'frmA_Arz
		'
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(383, 303)
		Me.Controls.Add(Me.grdDataGrid)
		Me.Controls.Add(Me.datPrimaryRS)
		Me.Controls.Add(Me.picButtons)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(73, 19)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmA_Arz"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "تعريف ارز"
		Me.picButtons.ResumeLayout(False)
		CType(Me.datPrimaryRSSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.datPrimaryRS.ResumeLayout(False)
		Me.datPrimaryRS.PerformLayout()
		CType(Me.grdDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents datPrimaryRSSource As System.Windows.Forms.BindingSource
	Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
	Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
	Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents grdDataGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents datPrimaryRS As System.Windows.Forms.BindingNavigator
#End Region 
End Class
