<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PcodeHelp
        Inherits DevExpress.XtraEditors.XtraForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public WithEvents Exit_Renamed As System.Windows.Forms.Button
	Public WithEvents Pname As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PcodeHelp))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip()
		Me.Exit_Renamed = New System.Windows.Forms.Button()
		Me.Pname = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.DataGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.dtcPer = New System.Windows.Forms.BindingNavigator()
		Me.dtcPerSource = New System.Windows.Forms.BindingSource()
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
		Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtcPer, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.dtcPer.SuspendLayout()
		CType(Me.dtcPerSource, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Exit_Renamed
		'
		Me.Exit_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.Exit_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Exit_Renamed.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Exit_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Exit_Renamed.Location = New System.Drawing.Point(56, 155)
		Me.Exit_Renamed.Name = "Exit_Renamed"
		Me.Exit_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exit_Renamed.Size = New System.Drawing.Size(40, 25)
		Me.Exit_Renamed.TabIndex = 2
		Me.Exit_Renamed.Text = "exit"
		Me.Exit_Renamed.UseVisualStyleBackColor = False
		Me.Exit_Renamed.Visible = False
		'
		'Pname
		'
		Me.Pname.AcceptsReturn = True
		Me.Pname.BackColor = System.Drawing.SystemColors.Window
		Me.Pname.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Pname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Pname.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pname.Location = New System.Drawing.Point(0, 1)
		Me.Pname.MaxLength = 0
		Me.Pname.Name = "Pname"
		Me.Pname.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pname.Size = New System.Drawing.Size(218, 22)
		Me.Pname.TabIndex = 0
		Me.Pname.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(224, 4)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(78, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "نام خانوادگي"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'DataGrid1
		'
		Me.DataGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.DataGrid1.Cols = 3
		Me.DataGrid1.ColumnInfo = resources.GetString("DataGrid1.ColumnInfo")
		Me.DataGrid1.ExtendLastCol = True
		Me.DataGrid1.FixedCols = 0
		Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.DataGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.DataGrid1.Location = New System.Drawing.Point(12, 31)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.NodeClosedPicture = Nothing
		Me.DataGrid1.NodeOpenPicture = Nothing
		Me.DataGrid1.OutlineCol = -1
		Me.DataGrid1.Rows = 1
		Me.DataGrid1.Size = New System.Drawing.Size(290, 164)
		Me.DataGrid1.StyleInfo = resources.GetString("DataGrid1.StyleInfo")
		Me.DataGrid1.TabIndex = 5
		Me.DataGrid1.TreeColor = System.Drawing.Color.DarkGray
		Me.DataGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
		'
		'dtcPer
		'
		Me.dtcPer.AddNewItem = Nothing
		Me.dtcPer.AutoSize = False
		Me.dtcPer.BindingSource = Me.dtcPerSource
		Me.dtcPer.CountItem = Me.BindingNavigatorCountItem
		Me.dtcPer.CountItemFormat = "از {0}"
		Me.dtcPer.DeleteItem = Nothing
		Me.dtcPer.Dock = System.Windows.Forms.DockStyle.None
		Me.dtcPer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
		Me.dtcPer.Location = New System.Drawing.Point(12, 206)
		Me.dtcPer.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
		Me.dtcPer.MoveLastItem = Me.BindingNavigatorMoveLastItem
		Me.dtcPer.MoveNextItem = Me.BindingNavigatorMoveNextItem
		Me.dtcPer.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
		Me.dtcPer.Name = "dtcPer"
		Me.dtcPer.PositionItem = Me.BindingNavigatorPositionItem
		Me.dtcPer.Size = New System.Drawing.Size(290, 27)
		Me.dtcPer.TabIndex = 6
		Me.dtcPer.Text = "BindingNavigator1"
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 24)
		Me.BindingNavigatorCountItem.Text = "از {0}"
		Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
		'
		'BindingNavigatorMoveFirstItem
		'
		Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
		Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 24)
		Me.BindingNavigatorMoveFirstItem.Text = "Move first"
		'
		'BindingNavigatorMovePreviousItem
		'
		Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
		Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 24)
		Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
		'
		'BindingNavigatorSeparator
		'
		Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
		Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 27)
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
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 27)
		'
		'BindingNavigatorMoveNextItem
		'
		Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
		Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 24)
		Me.BindingNavigatorMoveNextItem.Text = "Move next"
		'
		'BindingNavigatorMoveLastItem
		'
		Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
		Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
		Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
		Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 24)
		Me.BindingNavigatorMoveLastItem.Text = "Move last"
		'
		'BindingNavigatorSeparator2
		'
		Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
		Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 27)
		'
		'PcodeHelp
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Exit_Renamed
		Me.ClientSize = New System.Drawing.Size(309, 243)
		Me.Controls.Add(Me.dtcPer)
		Me.Controls.Add(Me.DataGrid1)
		Me.Controls.Add(Me.Exit_Renamed)
		Me.Controls.Add(Me.Pname)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(112, 143)
		Me.Name = "PcodeHelp"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "جستجوي كد پرسنلي"
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtcPer, System.ComponentModel.ISupportInitialize).EndInit()
		Me.dtcPer.ResumeLayout(False)
		Me.dtcPer.PerformLayout()
		CType(Me.dtcPerSource, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents dtcPer As System.Windows.Forms.BindingNavigator
    Friend WithEvents dtcPerSource As System.Windows.Forms.BindingSource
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
End Class
