<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteFixDoc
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
	Public WithEvents chkAllSelect As System.Windows.Forms.CheckBox
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents txtFinance As System.Windows.Forms.TextBox
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeleteFixDoc))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.chkAllSelect = New System.Windows.Forms.CheckBox()
		Me._cmdAction_1 = New System.Windows.Forms.Button()
		Me._cmdAction_0 = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me._cmdAction_2 = New System.Windows.Forms.Button()
		Me.txtFinance = New System.Windows.Forms.TextBox()
		Me._Label1_0 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.vsArticle = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.vsArticle, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chkAllSelect
		'
		Me.chkAllSelect.BackColor = System.Drawing.SystemColors.Control
		Me.chkAllSelect.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAllSelect.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAllSelect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAllSelect.Location = New System.Drawing.Point(344, 280)
		Me.chkAllSelect.Name = "chkAllSelect"
		Me.chkAllSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkAllSelect.Size = New System.Drawing.Size(113, 25)
		Me.chkAllSelect.TabIndex = 8
		Me.chkAllSelect.Text = "انتخاب همه گروهها"
		Me.chkAllSelect.UseVisualStyleBackColor = False
		'
		'_cmdAction_1
		'
		Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_1.Enabled = False
		Me._cmdAction_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
		Me._cmdAction_1.Location = New System.Drawing.Point(96, 275)
		Me._cmdAction_1.Name = "_cmdAction_1"
		Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._cmdAction_1.Size = New System.Drawing.Size(92, 30)
		Me._cmdAction_1.TabIndex = 6
		Me._cmdAction_1.Text = "حذف سند"
		Me._cmdAction_1.UseVisualStyleBackColor = False
		'
		'_cmdAction_0
		'
		Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
		Me._cmdAction_0.Location = New System.Drawing.Point(3, 275)
		Me._cmdAction_0.Name = "_cmdAction_0"
		Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._cmdAction_0.Size = New System.Drawing.Size(92, 30)
		Me._cmdAction_0.TabIndex = 5
		Me._cmdAction_0.Text = "خروج"
		Me._cmdAction_0.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me._cmdAction_2)
		Me.Frame1.Controls.Add(Me.txtFinance)
		Me.Frame1.Controls.Add(Me._Label1_0)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(465, 49)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		'
		'_cmdAction_2
		'
		Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
		Me._cmdAction_2.Location = New System.Drawing.Point(8, 14)
		Me._cmdAction_2.Name = "_cmdAction_2"
		Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._cmdAction_2.Size = New System.Drawing.Size(92, 30)
		Me._cmdAction_2.TabIndex = 7
		Me._cmdAction_2.Text = "بازيابي"
		Me._cmdAction_2.UseVisualStyleBackColor = False
		'
		'txtFinance
		'
		Me.txtFinance.AcceptsReturn = True
		Me.txtFinance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFinance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFinance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFinance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinance.Location = New System.Drawing.Point(312, 16)
		Me.txtFinance.MaxLength = 0
		Me.txtFinance.Name = "txtFinance"
		Me.txtFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtFinance.Size = New System.Drawing.Size(80, 21)
		Me.txtFinance.TabIndex = 3
		Me.txtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_Label1_0
		'
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(400, 16)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._Label1_0.Size = New System.Drawing.Size(61, 17)
		Me._Label1_0.TabIndex = 4
		Me._Label1_0.Text = "سال مالي :"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.vsArticle)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 40)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(465, 233)
		Me.Frame2.TabIndex = 1
		Me.Frame2.TabStop = False
		'
		'vsArticle
		'
		Me.vsArticle.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.vsArticle.Cols = 7
		Me.vsArticle.ColumnInfo = resources.GetString("vsArticle.ColumnInfo")
		Me.vsArticle.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.vsArticle.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.vsArticle.ExtendLastCol = True
		Me.vsArticle.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.vsArticle.Location = New System.Drawing.Point(6, 20)
		Me.vsArticle.Name = "vsArticle"
		Me.vsArticle.NodeClosedPicture = Nothing
		Me.vsArticle.NodeOpenPicture = Nothing
		Me.vsArticle.OutlineCol = -1
		Me.vsArticle.Rows = 1
		Me.vsArticle.Size = New System.Drawing.Size(451, 207)
		Me.vsArticle.StyleInfo = resources.GetString("vsArticle.StyleInfo")
		Me.vsArticle.TabIndex = 3
		Me.vsArticle.TreeColor = System.Drawing.Color.DarkGray
		Me.vsArticle.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'frmDeleteFixDoc
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(465, 308)
		Me.Controls.Add(Me.chkAllSelect)
		Me.Controls.Add(Me._cmdAction_1)
		Me.Controls.Add(Me._cmdAction_0)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDeleteFixDoc"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Text = "حذف اسناد مغايرت انبار"
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.vsArticle, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents vsArticle As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
