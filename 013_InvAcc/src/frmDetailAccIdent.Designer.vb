<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetailAccIdent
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
	Public WithEvents txtClassCode As System.Windows.Forms.TextBox
	Public WithEvents ClassDesc As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents SSFrame1 As DevExpress.XtraEditors.GroupControl
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdMod As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdIns As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetailAccIdent))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdMod = New System.Windows.Forms.Button
		Me.cmdDel = New System.Windows.Forms.Button
		Me.cmdIns = New System.Windows.Forms.Button
		Me.SSFrame1 = New DevExpress.XtraEditors.GroupControl
		Me.txtClassCode = New System.Windows.Forms.TextBox
		Me.ClassDesc = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.adcdetSource = New System.Windows.Forms.BindingSource(components)
		Me.adcdet = New System.Windows.Forms.BindingNavigator(components)
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.DataGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		CType(Me.SSFrame1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSFrame1.SuspendLayout()
		CType(Me.adcdetSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.adcdet, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.adcdet.SuspendLayout()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
		Me.cmdExit.Location = New System.Drawing.Point(10, 333)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(67, 33)
		Me.cmdExit.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.cmdMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
		Me.cmdMod.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMod.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdMod.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMod.Image = CType(resources.GetObject("cmdMod.Image"), System.Drawing.Image)
		Me.cmdMod.Location = New System.Drawing.Point(83, 333)
		Me.cmdMod.Name = "cmdMod"
		Me.cmdMod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMod.Size = New System.Drawing.Size(67, 33)
		Me.cmdMod.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmdMod, "اصلاح قلم")
		Me.cmdMod.UseVisualStyleBackColor = False
		Me.cmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
		Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
		Me.cmdDel.Location = New System.Drawing.Point(290, 333)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDel.Size = New System.Drawing.Size(67, 33)
		Me.cmdDel.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف قلم")
		Me.cmdDel.UseVisualStyleBackColor = False
		Me.cmdIns.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
		Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
		Me.cmdIns.Location = New System.Drawing.Point(363, 333)
		Me.cmdIns.Name = "cmdIns"
		Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdIns.Size = New System.Drawing.Size(67, 33)
		Me.cmdIns.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.cmdIns, "درج قلم")
		Me.cmdIns.UseVisualStyleBackColor = False
		Me.SSFrame1.Appearance.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame1.Appearance.Options.UseBackColor = True
		Me.SSFrame1.Appearance.Options.UseForeColor = True
		Me.SSFrame1.Controls.Add(Me.txtClassCode)
		Me.SSFrame1.Controls.Add(Me.ClassDesc)
		Me.SSFrame1.Controls.Add(Me.Label2)
		Me.SSFrame1.Enabled = False
		Me.SSFrame1.Location = New System.Drawing.Point(2, 0)
		Me.SSFrame1.Name = "SSFrame1"
		Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame1.ShowCaption = False
		Me.SSFrame1.Size = New System.Drawing.Size(428, 41)
		Me.SSFrame1.TabIndex = 4
		Me.txtClassCode.AcceptsReturn = True
		Me.txtClassCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtClassCode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtClassCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtClassCode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtClassCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtClassCode.Location = New System.Drawing.Point(330, 11)
		Me.txtClassCode.MaxLength = 0
		Me.txtClassCode.Name = "txtClassCode"
		Me.txtClassCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtClassCode.Size = New System.Drawing.Size(35, 15)
		Me.txtClassCode.TabIndex = 7
		Me.txtClassCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ClassDesc.AcceptsReturn = True
		Me.ClassDesc.BackColor = System.Drawing.SystemColors.Window
		Me.ClassDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ClassDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ClassDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.ClassDesc.ForeColor = System.Drawing.Color.Blue
		Me.ClassDesc.Location = New System.Drawing.Point(6, 11)
		Me.ClassDesc.MaxLength = 30
		Me.ClassDesc.Name = "ClassDesc"
		Me.ClassDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ClassDesc.Size = New System.Drawing.Size(307, 21)
		Me.ClassDesc.TabIndex = 6
		Me.ClassDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(365, 11)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(54, 19)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = ":  طبقه "
		Me.adcdet.AddNewItem = Nothing
		Me.adcdet.AutoSize = False
		Me.adcdet.BackColor = System.Drawing.Color.Tan
		Me.adcdet.BindingSource = Me.adcdetSource
		Me.adcdet.CountItem = Me.BindingNavigatorCountItem
		Me.adcdet.CountItemFormat = "از {0}"
		Me.adcdet.DeleteItem = Nothing
		Me.adcdet.Dock = System.Windows.Forms.DockStyle.None
		Me.adcdet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.adcdet.Location = New System.Drawing.Point(4, 305)
		Me.adcdet.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.adcdet.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.adcdet.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.adcdet.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.adcdet.Name = "adcdet"
		Me.adcdet.PositionItem = Me.BindingNavigatorPositionItem
		Me.adcdet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.adcdet.Size = New System.Drawing.Size(351, 20)
		Me.adcdet.TabIndex = 9
		Me.adcdet.Text = "BindingNavigator1"
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 17)
		Me.BindingNavigatorCountItem.Text = "از {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 20)
		Me.BindingNavigatorPositionItem.AccessibleName = "Position"
		Me.BindingNavigatorPositionItem.AutoSize = False
		Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
		Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
		Me.BindingNavigatorPositionItem.Text = "0"
		Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
		Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 20)
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 17)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 20)
		Me.DataGrid1.AutoGenerateColumns = False
		Me.DataGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.DataGrid1.Cols = 3
		Me.DataGrid1.ColumnInfo = resources.GetString("DataGrid1.ColumnInfo")
		Me.DataGrid1.DataSource = Me.adcdetSource
		Me.DataGrid1.ExplorerBar = CType(5, C1.Win.C1FlexGrid.Classic.ExplorerBarSettings)
		Me.DataGrid1.ExtendLastCol = True
		Me.DataGrid1.FixedCols = 0
		Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.DataGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.DataGrid1.Location = New System.Drawing.Point(2, 54)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.NodeClosedPicture = Nothing
		Me.DataGrid1.NodeOpenPicture = Nothing
		Me.DataGrid1.OutlineCol = -1
		Me.DataGrid1.Rows = 1
		Me.DataGrid1.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
		Me.DataGrid1.Size = New System.Drawing.Size(428, 248)
		Me.DataGrid1.StyleInfo = resources.GetString("DataGrid1.StyleInfo")
		Me.DataGrid1.TabIndex = 10
		Me.DataGrid1.TreeColor = System.Drawing.Color.DarkGray
		Me.DataGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(433, 373)
		Me.ControlBox = False
		Me.Controls.Add(Me.DataGrid1)
		Me.Controls.Add(Me.adcdet)
		Me.Controls.Add(Me.SSFrame1)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdMod)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.cmdIns)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(155, 148)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDetailAccIdent"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "معرفي حسابهاي تفصيل"
		CType(Me.SSFrame1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSFrame1.ResumeLayout(False)
		Me.SSFrame1.PerformLayout()
		CType(Me.adcdetSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcdet, System.ComponentModel.ISupportInitialize).EndInit()
		Me.adcdet.ResumeLayout(False)
		Me.adcdet.PerformLayout()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Public WithEvents adcdetSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcdet As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
