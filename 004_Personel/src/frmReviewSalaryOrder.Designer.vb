<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReviewSalaryOrder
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
	Friend WithEvents Fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents fgListH As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReviewSalaryOrder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fgListH = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.Fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgListH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fglist
        '
        Me.Fglist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Fglist.Cols = 16
        Me.Fglist.ColumnInfo = resources.GetString("Fglist.ColumnInfo")
        Me.Fglist.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.Fglist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.Fglist.ExtendLastCol = True
        Me.Fglist.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Fglist.Location = New System.Drawing.Point(12, 190)
        Me.Fglist.Name = "Fglist"
        Me.Fglist.NodeClosedPicture = Nothing
        Me.Fglist.NodeOpenPicture = Nothing
        Me.Fglist.OutlineCol = -1
        Me.Fglist.Rows = 1
        Me.Fglist.Size = New System.Drawing.Size(635, 181)
        Me.Fglist.StyleInfo = resources.GetString("Fglist.StyleInfo")
        Me.Fglist.TabIndex = 2
        Me.Fglist.TreeColor = System.Drawing.Color.DarkGray
        Me.Fglist.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'fgListH
        '
        Me.fgListH.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgListH.Cols = 11
        Me.fgListH.ColumnInfo = resources.GetString("fgListH.ColumnInfo")
        Me.fgListH.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgListH.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgListH.ExtendLastCol = True
        Me.fgListH.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgListH.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgListH.Location = New System.Drawing.Point(12, 12)
        Me.fgListH.Name = "fgListH"
        Me.fgListH.NodeClosedPicture = Nothing
        Me.fgListH.NodeOpenPicture = Nothing
        Me.fgListH.OutlineCol = -1
        Me.fgListH.Rows = 2
        Me.fgListH.Size = New System.Drawing.Size(635, 172)
        Me.fgListH.StyleInfo = resources.GetString("fgListH.StyleInfo")
        Me.fgListH.TabIndex = 3
        Me.fgListH.TreeColor = System.Drawing.Color.DarkGray
        Me.fgListH.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmReviewSalaryOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 383)
        Me.Controls.Add(Me.fgListH)
        Me.Controls.Add(Me.Fglist)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReviewSalaryOrder"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "فرم مرور احكام كارگزيني"
        CType(Me.Fglist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgListH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
