<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOkDetail
	Inherits DevExpress.XtraEditors.XtraForm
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
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents AllDetail As System.Windows.Forms.CheckBox
	Public WithEvents _OkFlag_2 As System.Windows.Forms.RadioButton
	Public WithEvents _OkFlag_1 As System.Windows.Forms.RadioButton
	Public WithEvents _OkFlag_0 As System.Windows.Forms.RadioButton
	Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents _Toolbar1_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button2_ButtonMenu1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _Toolbar1_Button2 As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents OkFlag As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOkDetail))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdok = New System.Windows.Forms.Button()
		Me.AllDetail = New System.Windows.Forms.CheckBox()
		Me._OkFlag_2 = New System.Windows.Forms.RadioButton()
		Me._OkFlag_1 = New System.Windows.Forms.RadioButton()
		Me._OkFlag_0 = New System.Windows.Forms.RadioButton()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
		Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripDropDownButton()
		Me._Toolbar1_Button2_ButtonMenu1 = New System.Windows.Forms.ToolStripMenuItem()
		Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._Toolbar1_Button4 = New System.Windows.Forms.ToolStripButton()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.OkFlag = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
		Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.DataCombo1 = New System.Windows.Forms.ComboBox()
		Me.Toolbar1.SuspendLayout()
		CType(Me.OkFlag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdok
		'
		Me.cmdok.BackColor = System.Drawing.SystemColors.Control
		Me.cmdok.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdok.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdok.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdok.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdok.Location = New System.Drawing.Point(32, 40)
		Me.cmdok.Name = "cmdok"
		Me.cmdok.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdok.Size = New System.Drawing.Size(65, 25)
		Me.cmdok.TabIndex = 8
		Me.cmdok.Text = "بازيابي"
		Me.cmdok.UseVisualStyleBackColor = False
		'
		'AllDetail
		'
		Me.AllDetail.BackColor = System.Drawing.SystemColors.Control
		Me.AllDetail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.AllDetail.Cursor = System.Windows.Forms.Cursors.Default
		Me.AllDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.AllDetail.ForeColor = System.Drawing.SystemColors.ControlText
		Me.AllDetail.Location = New System.Drawing.Point(392, 32)
		Me.AllDetail.Name = "AllDetail"
		Me.AllDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.AllDetail.Size = New System.Drawing.Size(81, 25)
		Me.AllDetail.TabIndex = 7
		Me.AllDetail.Text = "همه طبقات"
		Me.AllDetail.UseVisualStyleBackColor = False
		'
		'_OkFlag_2
		'
		Me._OkFlag_2.BackColor = System.Drawing.SystemColors.Control
		Me._OkFlag_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._OkFlag_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OkFlag_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._OkFlag_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OkFlag.SetIndex(Me._OkFlag_2, CType(2, Short))
		Me._OkFlag_2.Location = New System.Drawing.Point(144, 80)
		Me._OkFlag_2.Name = "_OkFlag_2"
		Me._OkFlag_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._OkFlag_2.Size = New System.Drawing.Size(73, 17)
		Me._OkFlag_2.TabIndex = 5
		Me._OkFlag_2.TabStop = True
		Me._OkFlag_2.Text = "همه"
		Me._OkFlag_2.UseVisualStyleBackColor = False
		'
		'_OkFlag_1
		'
		Me._OkFlag_1.BackColor = System.Drawing.SystemColors.Control
		Me._OkFlag_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._OkFlag_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OkFlag_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._OkFlag_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OkFlag.SetIndex(Me._OkFlag_1, CType(1, Short))
		Me._OkFlag_1.Location = New System.Drawing.Point(280, 80)
		Me._OkFlag_1.Name = "_OkFlag_1"
		Me._OkFlag_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._OkFlag_1.Size = New System.Drawing.Size(65, 17)
		Me._OkFlag_1.TabIndex = 4
		Me._OkFlag_1.TabStop = True
		Me._OkFlag_1.Text = "تاييدنشده"
		Me._OkFlag_1.UseVisualStyleBackColor = False
		'
		'_OkFlag_0
		'
		Me._OkFlag_0.BackColor = System.Drawing.SystemColors.Control
		Me._OkFlag_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._OkFlag_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OkFlag_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._OkFlag_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OkFlag.SetIndex(Me._OkFlag_0, CType(0, Short))
		Me._OkFlag_0.Location = New System.Drawing.Point(408, 80)
		Me._OkFlag_0.Name = "_OkFlag_0"
		Me._OkFlag_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._OkFlag_0.Size = New System.Drawing.Size(65, 17)
		Me._OkFlag_0.TabIndex = 3
		Me._OkFlag_0.TabStop = True
		Me._OkFlag_0.Text = "تاييدشده"
		Me._OkFlag_0.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(32, 72)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(65, 25)
		Me.cmdExit.TabIndex = 0
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'Toolbar1
		'
		Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3, Me._Toolbar1_Button4})
		Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.Size = New System.Drawing.Size(500, 25)
		Me.Toolbar1.TabIndex = 9
		'
		'_Toolbar1_Button1
		'
		Me._Toolbar1_Button1.AutoSize = False
		Me._Toolbar1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
		Me._Toolbar1_Button1.Size = New System.Drawing.Size(44, 22)
		Me._Toolbar1_Button1.ToolTipText = "خروج"
		'
		'_Toolbar1_Button2
		'
		Me._Toolbar1_Button2.AutoSize = False
		Me._Toolbar1_Button2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button2_ButtonMenu1})
		Me._Toolbar1_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
		Me._Toolbar1_Button2.Size = New System.Drawing.Size(57, 22)
		Me._Toolbar1_Button2.ToolTipText = "فرم جستجوي سريع"
		'
		'_Toolbar1_Button2_ButtonMenu1
		'
		Me._Toolbar1_Button2_ButtonMenu1.Name = "_Toolbar1_Button2_ButtonMenu1"
		Me._Toolbar1_Button2_ButtonMenu1.Size = New System.Drawing.Size(67, 22)
		'
		'_Toolbar1_Button3
		'
		Me._Toolbar1_Button3.AutoSize = False
		Me._Toolbar1_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
		Me._Toolbar1_Button3.Size = New System.Drawing.Size(44, 22)
		Me._Toolbar1_Button3.ToolTipText = "تغييركدتفصيل"
		'
		'_Toolbar1_Button4
		'
		Me._Toolbar1_Button4.AutoSize = False
		Me._Toolbar1_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._Toolbar1_Button4.Name = "_Toolbar1_Button4"
		Me._Toolbar1_Button4.Size = New System.Drawing.Size(44, 22)
		Me._Toolbar1_Button4.ToolTipText = "جستجوي تركيبي"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(328, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(33, 25)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "طبقه"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'fgList
		'
		Me.fgList.Cols = 7
		Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
		Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgList.Location = New System.Drawing.Point(12, 120)
		Me.fgList.Name = "fgList"
		Me.fgList.NodeClosedPicture = Nothing
		Me.fgList.NodeOpenPicture = Nothing
		Me.fgList.OutlineCol = -1
		Me.fgList.Rows = 2
		Me.fgList.Size = New System.Drawing.Size(476, 217)
		Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
		Me.fgList.TabIndex = 10
		Me.fgList.TreeColor = System.Drawing.Color.DarkGray
		'
		'DataCombo1
		'
		Me.DataCombo1.DisplayMember = "classDesc"
		Me.DataCombo1.FormattingEnabled = True
		Me.DataCombo1.Location = New System.Drawing.Point(144, 40)
		Me.DataCombo1.Name = "DataCombo1"
		Me.DataCombo1.Size = New System.Drawing.Size(169, 21)
		Me.DataCombo1.TabIndex = 11
		Me.DataCombo1.ValueMember = "classCode"
		'
		'frmOkDetail
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.CancelButton = Me.cmdok
		Me.ClientSize = New System.Drawing.Size(500, 349)
		Me.ControlBox = False
		Me.Controls.Add(Me.DataCombo1)
		Me.Controls.Add(Me.fgList)
		Me.Controls.Add(Me.cmdok)
		Me.Controls.Add(Me.AllDetail)
		Me.Controls.Add(Me._OkFlag_2)
		Me.Controls.Add(Me._OkFlag_1)
		Me.Controls.Add(Me._OkFlag_0)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.Toolbar1)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(111, 96)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOkDetail"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "تاييد حساب تفصيل"
		Me.Toolbar1.ResumeLayout(False)
		Me.Toolbar1.PerformLayout()
		CType(Me.OkFlag, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents DataCombo1 As System.Windows.Forms.ComboBox
#End Region
End Class
