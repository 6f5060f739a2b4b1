<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAstMap
	Inherits System.Windows.Forms.Form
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
	Public WithEvents txtDetailDsc As System.Windows.Forms.TextBox
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAstMap))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtDetailDsc = New System.Windows.Forms.TextBox()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.flxAst = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxAst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(88, 10)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(65, 34)
        Me._cmdAction_1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "ثبت")
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(17, 10)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(65, 34)
        Me._cmdAction_0.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "خروج")
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtDetailDsc)
        Me.Frame1.Controls.Add(Me._cmdAction_1)
        Me.Frame1.Controls.Add(Me._cmdAction_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 344)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(737, 47)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        '
        'txtDetailDsc
        '
        Me.txtDetailDsc.AcceptsReturn = True
        Me.txtDetailDsc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDetailDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetailDsc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailDsc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailDsc.Location = New System.Drawing.Point(368, 16)
        Me.txtDetailDsc.MaxLength = 0
        Me.txtDetailDsc.Name = "txtDetailDsc"
        Me.txtDetailDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailDsc.Size = New System.Drawing.Size(361, 21)
        Me.txtDetailDsc.TabIndex = 4
        Me.txtDetailDsc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'flxAst
        '
        Me.flxAst.BackColorSel = System.Drawing.SystemColors.Info
        Me.flxAst.Cols = 6
        Me.flxAst.ColumnInfo = resources.GetString("flxAst.ColumnInfo")
        Me.flxAst.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxAst.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxAst.Location = New System.Drawing.Point(6, 12)
        Me.flxAst.Name = "flxAst"
        Me.flxAst.NodeClosedPicture = Nothing
        Me.flxAst.NodeOpenPicture = Nothing
        Me.flxAst.OutlineCol = -1
        Me.flxAst.Rows = 2
        Me.flxAst.Size = New System.Drawing.Size(723, 334)
        Me.flxAst.StyleInfo = resources.GetString("flxAst.StyleInfo")
        Me.flxAst.TabIndex = 2
        Me.flxAst.TreeColor = System.Drawing.Color.DarkGray
        Me.flxAst.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmAstMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 391)
        Me.Controls.Add(Me.flxAst)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAstMap"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "نگاشت معين"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxAst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flxAst As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
