<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostAstGroup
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents picButtons As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostAstGroup))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.picButtons = New System.Windows.Forms.Panel
		Me.grdDataGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.picButtons.SuspendLayout()
		CType(Me.grdDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
		Me.cmdClose.Location = New System.Drawing.Point(12, 11)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(50, 33)
		Me.cmdClose.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.cmdClose, "خروج")
		Me.cmdClose.UseVisualStyleBackColor = False
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.Location = New System.Drawing.Point(68, 11)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(50, 33)
		Me.cmdSave.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
		Me.cmdSave.UseVisualStyleBackColor = False
		Me.picButtons.BackColor = System.Drawing.SystemColors.Control
		Me.picButtons.Controls.Add(Me.cmdClose)
		Me.picButtons.Controls.Add(Me.cmdSave)
		Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
		Me.picButtons.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.picButtons.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picButtons.Location = New System.Drawing.Point(0, 215)
		Me.picButtons.Name = "picButtons"
		Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picButtons.Size = New System.Drawing.Size(232, 54)
		Me.picButtons.TabIndex = 4
		Me.picButtons.TabStop = True
		Me.grdDataGrid.AllowAddNew = True
		Me.grdDataGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.grdDataGrid.Cols = 2
		Me.grdDataGrid.ColumnInfo = "2,0,0,0,0,90,Columns:0{Name:""astgroupcode"";Caption:""کدگروه هزینه"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""astgroupdesc"";Caption:""شرح گروه هزینه"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
		Me.grdDataGrid.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.grdDataGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.grdDataGrid.ExtendLastCol = True
		Me.grdDataGrid.FixedCols = 0
		Me.grdDataGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.grdDataGrid.Location = New System.Drawing.Point(12, 3)
		Me.grdDataGrid.Name = "grdDataGrid"
		Me.grdDataGrid.NodeClosedPicture = Nothing
		Me.grdDataGrid.NodeOpenPicture = Nothing
		Me.grdDataGrid.OutlineCol = -1
		Me.grdDataGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grdDataGrid.Rows = 1
		Me.grdDataGrid.Size = New System.Drawing.Size(212, 206)
		Me.grdDataGrid.StyleInfo = resources.GetString("grdDataGrid.StyleInfo")
		Me.grdDataGrid.TabIndex = 6
		Me.grdDataGrid.TreeColor = System.Drawing.Color.DarkGray
		Me.grdDataGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(232, 269)
		Me.Controls.Add(Me.grdDataGrid)
		Me.Controls.Add(Me.picButtons)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(73, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCostAstGroup"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "گروه عامل هزينه"
		Me.picButtons.ResumeLayout(False)
		CType(Me.grdDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents grdDataGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
