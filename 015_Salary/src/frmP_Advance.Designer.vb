<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmP_Advance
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
	Public WithEvents cmdNew As System.Windows.Forms.Button
	Public WithEvents CmdSave As System.Windows.Forms.Button
	Public WithEvents CmdExit As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtSumAdvance As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents DetailAccCred As System.Windows.Forms.TextBox
	Public WithEvents AstAccCred As System.Windows.Forms.TextBox
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents frameDetailAst As System.Windows.Forms.GroupBox
	Public WithEvents cmdRetreive As System.Windows.Forms.Button
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents Yeeaar As System.Windows.Forms.TextBox
	Public WithEvents _Label4_2 As System.Windows.Forms.Label
	Public WithEvents _Label4_1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP_Advance))
Me.ToolTip1 = New System.Windows.Forms.ToolTip()
Me.cmdRetreive = New System.Windows.Forms.Button()
Me.Frame1 = New System.Windows.Forms.GroupBox()
Me.cmdNew = New System.Windows.Forms.Button()
Me.CmdSave = New System.Windows.Forms.Button()
Me.CmdExit = New System.Windows.Forms.Button()
Me.Frame2 = New System.Windows.Forms.GroupBox()
Me.txtSumAdvance = New System.Windows.Forms.TextBox()
Me.Label2 = New System.Windows.Forms.Label()
Me.frameDetailAst = New System.Windows.Forms.GroupBox()
Me.DetailAccCred = New System.Windows.Forms.TextBox()
Me.AstAccCred = New System.Windows.Forms.TextBox()
Me._Label1_4 = New System.Windows.Forms.Label()
Me._Label1_3 = New System.Windows.Forms.Label()
Me.Frame3 = New System.Windows.Forms.GroupBox()
Me.Moonth = New System.Windows.Forms.ComboBox()
Me.Yeeaar = New System.Windows.Forms.TextBox()
Me._Label4_2 = New System.Windows.Forms.Label()
Me._Label4_1 = New System.Windows.Forms.Label()
Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
Me.fgAdvance = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
Me.Frame1.SuspendLayout()
Me.Frame2.SuspendLayout()
Me.frameDetailAst.SuspendLayout()
Me.Frame3.SuspendLayout()
CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.fgAdvance, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmdRetreive
'
Me.cmdRetreive.BackColor = System.Drawing.SystemColors.Control
Me.cmdRetreive.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRetreive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdRetreive.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRetreive.Image = CType(resources.GetObject("cmdRetreive.Image"), System.Drawing.Image)
Me.cmdRetreive.Location = New System.Drawing.Point(16, 16)
Me.cmdRetreive.Name = "cmdRetreive"
Me.cmdRetreive.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRetreive.Size = New System.Drawing.Size(65, 35)
Me.cmdRetreive.TabIndex = 2
Me.ToolTip1.SetToolTip(Me.cmdRetreive, "بازيابي")
Me.cmdRetreive.UseVisualStyleBackColor = False
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.SystemColors.Control
Me.Frame1.Controls.Add(Me.cmdNew)
Me.Frame1.Controls.Add(Me.CmdSave)
Me.Frame1.Controls.Add(Me.CmdExit)
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(216, 296)
Me.Frame1.Name = "Frame1"
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame1.Size = New System.Drawing.Size(225, 57)
Me.Frame1.TabIndex = 18
Me.Frame1.TabStop = False
'
'cmdNew
'
Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdNew.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
Me.cmdNew.Location = New System.Drawing.Point(81, 20)
Me.cmdNew.Name = "cmdNew"
Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdNew.Size = New System.Drawing.Size(65, 33)
Me.cmdNew.TabIndex = 7
Me.cmdNew.Text = "جديد"
Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.cmdNew.UseVisualStyleBackColor = False
'
'CmdSave
'
Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdSave.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
Me.CmdSave.Location = New System.Drawing.Point(153, 20)
Me.CmdSave.Name = "CmdSave"
Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdSave.Size = New System.Drawing.Size(65, 33)
Me.CmdSave.TabIndex = 6
Me.CmdSave.Text = "ثبت"
Me.CmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.CmdSave.UseVisualStyleBackColor = False
'
'CmdExit
'
Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdExit.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
Me.CmdExit.Location = New System.Drawing.Point(9, 20)
Me.CmdExit.Name = "CmdExit"
Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdExit.Size = New System.Drawing.Size(65, 33)
Me.CmdExit.TabIndex = 8
Me.CmdExit.Text = "خروج"
Me.CmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
Me.CmdExit.UseVisualStyleBackColor = False
'
'Frame2
'
Me.Frame2.BackColor = System.Drawing.SystemColors.Control
Me.Frame2.Controls.Add(Me.txtSumAdvance)
Me.Frame2.Controls.Add(Me.Label2)
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(8, 296)
Me.Frame2.Name = "Frame2"
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame2.Size = New System.Drawing.Size(201, 57)
Me.Frame2.TabIndex = 16
Me.Frame2.TabStop = False
'
'txtSumAdvance
'
Me.txtSumAdvance.AcceptsReturn = True
Me.txtSumAdvance.BackColor = System.Drawing.SystemColors.Window
Me.txtSumAdvance.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtSumAdvance.ForeColor = System.Drawing.Color.Blue
Me.txtSumAdvance.Location = New System.Drawing.Point(8, 18)
Me.txtSumAdvance.MaxLength = 0
Me.txtSumAdvance.Name = "txtSumAdvance"
Me.txtSumAdvance.ReadOnly = True
Me.txtSumAdvance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtSumAdvance.Size = New System.Drawing.Size(113, 21)
Me.txtSumAdvance.TabIndex = 9
Me.txtSumAdvance.Text = "0"
Me.txtSumAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.ForeColor = System.Drawing.Color.Blue
Me.Label2.Location = New System.Drawing.Point(120, 20)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label2.Size = New System.Drawing.Size(73, 17)
Me.Label2.TabIndex = 17
Me.Label2.Text = "جمع مساعده:"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'frameDetailAst
'
Me.frameDetailAst.BackColor = System.Drawing.SystemColors.Control
Me.frameDetailAst.Controls.Add(Me.DetailAccCred)
Me.frameDetailAst.Controls.Add(Me.AstAccCred)
Me.frameDetailAst.Controls.Add(Me._Label1_4)
Me.frameDetailAst.Controls.Add(Me._Label1_3)
Me.frameDetailAst.ForeColor = System.Drawing.SystemColors.ControlText
Me.frameDetailAst.Location = New System.Drawing.Point(0, 64)
Me.frameDetailAst.Name = "frameDetailAst"
Me.frameDetailAst.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frameDetailAst.Size = New System.Drawing.Size(441, 57)
Me.frameDetailAst.TabIndex = 13
Me.frameDetailAst.TabStop = False
'
'DetailAccCred
'
Me.DetailAccCred.AcceptsReturn = True
Me.DetailAccCred.BackColor = System.Drawing.Color.White
Me.DetailAccCred.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DetailAccCred.ForeColor = System.Drawing.Color.Blue
Me.DetailAccCred.Location = New System.Drawing.Point(24, 24)
Me.DetailAccCred.MaxLength = 0
Me.DetailAccCred.Name = "DetailAccCred"
Me.DetailAccCred.ReadOnly = True
Me.DetailAccCred.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DetailAccCred.Size = New System.Drawing.Size(57, 21)
Me.DetailAccCred.TabIndex = 4
Me.DetailAccCred.Text = "0"
Me.DetailAccCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'AstAccCred
'
Me.AstAccCred.AcceptsReturn = True
Me.AstAccCred.BackColor = System.Drawing.Color.White
Me.AstAccCred.Cursor = System.Windows.Forms.Cursors.IBeam
Me.AstAccCred.ForeColor = System.Drawing.Color.Blue
Me.AstAccCred.Location = New System.Drawing.Point(248, 24)
Me.AstAccCred.MaxLength = 0
Me.AstAccCred.Name = "AstAccCred"
Me.AstAccCred.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.AstAccCred.Size = New System.Drawing.Size(57, 21)
Me.AstAccCred.TabIndex = 3
Me.AstAccCred.Text = "0"
Me.AstAccCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'_Label1_4
'
Me._Label1_4.AutoSize = True
Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
Me._Label1_4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
Me._Label1_4.Location = New System.Drawing.Point(104, 24)
Me._Label1_4.Name = "_Label1_4"
Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label1_4.Size = New System.Drawing.Size(103, 16)
Me._Label1_4.TabIndex = 15
Me._Label1_4.Text = ": تفصيل بستانكار"
'
'_Label1_3
'
Me._Label1_3.AutoSize = True
Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
Me._Label1_3.Location = New System.Drawing.Point(328, 24)
Me._Label1_3.Name = "_Label1_3"
Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label1_3.Size = New System.Drawing.Size(100, 16)
Me._Label1_3.TabIndex = 14
Me._Label1_3.Text = " : معين بستانكار"
'
'Frame3
'
Me.Frame3.BackColor = System.Drawing.SystemColors.Control
Me.Frame3.Controls.Add(Me.cmdRetreive)
Me.Frame3.Controls.Add(Me.Moonth)
Me.Frame3.Controls.Add(Me.Yeeaar)
Me.Frame3.Controls.Add(Me._Label4_2)
Me.Frame3.Controls.Add(Me._Label4_1)
Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.Location = New System.Drawing.Point(0, 0)
Me.Frame3.Name = "Frame3"
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame3.Size = New System.Drawing.Size(441, 57)
Me.Frame3.TabIndex = 10
Me.Frame3.TabStop = False
'
'Moonth
'
Me.Moonth.BackColor = System.Drawing.SystemColors.Window
Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
Me.Moonth.Location = New System.Drawing.Point(184, 16)
Me.Moonth.Name = "Moonth"
Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Moonth.Size = New System.Drawing.Size(81, 21)
Me.Moonth.TabIndex = 1
'
'Yeeaar
'
Me.Yeeaar.AcceptsReturn = True
Me.Yeeaar.BackColor = System.Drawing.SystemColors.Window
Me.Yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Yeeaar.ForeColor = System.Drawing.SystemColors.WindowText
Me.Yeeaar.Location = New System.Drawing.Point(328, 16)
Me.Yeeaar.MaxLength = 4
Me.Yeeaar.Name = "Yeeaar"
Me.Yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Yeeaar.Size = New System.Drawing.Size(41, 23)
Me.Yeeaar.TabIndex = 0
Me.Yeeaar.Text = "1380"
Me.Yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'_Label4_2
'
Me._Label4_2.AutoSize = True
Me._Label4_2.BackColor = System.Drawing.SystemColors.Control
Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
Me._Label4_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.SetIndex(Me._Label4_2, CType(2, Short))
Me._Label4_2.Location = New System.Drawing.Point(264, 16)
Me._Label4_2.Name = "_Label4_2"
Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me._Label4_2.Size = New System.Drawing.Size(32, 16)
Me._Label4_2.TabIndex = 12
Me._Label4_2.Text = "ماه : "
'
'_Label4_1
'
Me._Label4_1.AutoSize = True
Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
Me._Label4_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.SetIndex(Me._Label4_1, CType(1, Short))
Me._Label4_1.Location = New System.Drawing.Point(368, 16)
Me._Label4_1.Name = "_Label4_1"
Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me._Label4_1.Size = New System.Drawing.Size(37, 16)
Me._Label4_1.TabIndex = 11
Me._Label4_1.Text = "سال : "
'
'fgAdvance
'
Me.fgAdvance.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
Me.fgAdvance.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
Me.fgAdvance.Cols = 7
Me.fgAdvance.ColumnInfo = resources.GetString("fgAdvance.ColumnInfo")
Me.fgAdvance.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
Me.fgAdvance.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
Me.fgAdvance.ExtendLastCol = True
Me.fgAdvance.Font = New System.Drawing.Font("Tahoma", 8.25!)
Me.fgAdvance.GridColorFixed = System.Drawing.SystemColors.ControlDark
Me.fgAdvance.Location = New System.Drawing.Point(8, 127)
Me.fgAdvance.Name = "fgAdvance"
Me.fgAdvance.NodeClosedPicture = Nothing
Me.fgAdvance.NodeOpenPicture = Nothing
Me.fgAdvance.OutlineCol = -1
Me.fgAdvance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.fgAdvance.Rows = 2
Me.fgAdvance.Size = New System.Drawing.Size(433, 181)
Me.fgAdvance.StyleInfo = resources.GetString("fgAdvance.StyleInfo")
Me.fgAdvance.TabIndex = 19
Me.fgAdvance.TreeColor = System.Drawing.Color.DarkGray
Me.fgAdvance.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
'
'frmP_Advance
'
Me.Appearance.Options.UseFont = True
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(444, 355)
Me.Controls.Add(Me.fgAdvance)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Frame2)
Me.Controls.Add(Me.frameDetailAst)
Me.Controls.Add(Me.Frame3)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmP_Advance"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "فرم اصلاح مساعده "
Me.Frame1.ResumeLayout(False)
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout()
Me.frameDetailAst.ResumeLayout(False)
Me.frameDetailAst.PerformLayout()
Me.Frame3.ResumeLayout(False)
Me.Frame3.PerformLayout()
CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.fgAdvance, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents fgAdvance As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
