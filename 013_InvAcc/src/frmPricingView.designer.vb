<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPricingView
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPricingView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fgTree = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.fgTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fgTree
        '
        Me.fgTree.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgTree.Cols = 9
        Me.fgTree.ColumnInfo = resources.GetString("fgTree.ColumnInfo")
        Me.fgTree.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgTree.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgTree.ExtendLastCol = True
        Me.fgTree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fgTree.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgTree.Location = New System.Drawing.Point(3, 6)
        Me.fgTree.Name = "fgTree"
        Me.fgTree.NodeClosedPicture = Nothing
        Me.fgTree.NodeOpenPicture = Nothing
        Me.fgTree.OutlineCol = -1
        Me.fgTree.Rows = 2
        Me.fgTree.Size = New System.Drawing.Size(588, 152)
        Me.fgTree.StyleInfo = resources.GetString("fgTree.StyleInfo")
        Me.fgTree.TabIndex = 1
        Me.fgTree.TreeColor = System.Drawing.Color.DarkGray
        Me.fgTree.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmPricingView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(590, 165)
        Me.Controls.Add(Me.fgTree)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPricingView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "ليست قيمت گذاريها"
        CType(Me.fgTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents fgTree As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
