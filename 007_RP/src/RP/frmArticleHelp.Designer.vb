Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmArticleHelp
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
	Public WithEvents MidWay As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticleHelp))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.MidWay = New System.Windows.Forms.TextBox
		Me.dgArticle = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
		CType(Me.dgArticle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer1.Panel1.SuspendLayout()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
		Me.cmdCancel.Location = New System.Drawing.Point(49, 10)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(56, 36)
		Me.cmdCancel.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
		Me.cmdOk.Location = New System.Drawing.Point(123, 10)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(56, 36)
		Me.cmdOk.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
		Me.cmdOk.UseVisualStyleBackColor = False
		'
		'MidWay
		'
		Me.MidWay.AcceptsReturn = True
		Me.MidWay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.MidWay.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.MidWay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MidWay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MidWay.Location = New System.Drawing.Point(208, 21)
		Me.MidWay.MaxLength = 0
		Me.MidWay.Name = "MidWay"
		Me.MidWay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MidWay.Size = New System.Drawing.Size(6, 15)
		Me.MidWay.TabIndex = 3
		Me.MidWay.TabStop = False
		'
		'dgArticle
		'
		Me.dgArticle.AutoGenerateColumns = False
		Me.dgArticle.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.dgArticle.Cols = 1
		Me.dgArticle.ColumnInfo = "1,0,0,0,0,90,Columns:0{Width:423;Name:""ArticleDesc"";Caption:""شرح آرتیکل"";Style" & _
		":""TextAlign:GeneralCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
		Me.dgArticle.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgArticle.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
		Me.dgArticle.ExtendLastCol = True
		Me.dgArticle.FixedCols = 0
		Me.dgArticle.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.dgArticle.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.dgArticle.Location = New System.Drawing.Point(0, 0)
		Me.dgArticle.Name = "dgArticle"
		Me.dgArticle.NodeClosedPicture = Nothing
		Me.dgArticle.NodeOpenPicture = Nothing
		Me.dgArticle.OutlineCol = -1
		Me.dgArticle.Rows = 1
		Me.dgArticle.Size = New System.Drawing.Size(432, 147)
		Me.dgArticle.StyleInfo = resources.GetString("dgArticle.StyleInfo")
		Me.dgArticle.TabIndex = 4
		Me.dgArticle.TreeColor = System.Drawing.Color.DarkGray
		Me.dgArticle.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
		'
		'SplitContainer1
		'
		Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
		Me.SplitContainer1.Name = "SplitContainer1"
		Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.dgArticle)
		Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.cmdOk)
		Me.SplitContainer1.Panel2.Controls.Add(Me.MidWay)
		Me.SplitContainer1.Panel2.Controls.Add(Me.cmdCancel)
		Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SplitContainer1.Size = New System.Drawing.Size(432, 208)
		Me.SplitContainer1.SplitterDistance = 147
		Me.SplitContainer1.TabIndex = 5
		'
		'frmArticleHelp
		'
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(432, 208)
		Me.ControlBox = False
		Me.Controls.Add(Me.SplitContainer1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(105, 116)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmArticleHelp"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ليست آرتيكل ها"
		CType(Me.dgArticle, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		Me.SplitContainer1.Panel2.PerformLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents dgArticle As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
#End Region 
End Class
End Namespace
