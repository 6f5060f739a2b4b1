<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddUsers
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
	Public WithEvents ChkDevelop As System.Windows.Forms.CheckBox
	Public WithEvents CmdExit As System.Windows.Forms.Button
	Public WithEvents CmdSave As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddUsers))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.CmdExit = New System.Windows.Forms.Button
		Me.CmdSave = New System.Windows.Forms.Button
		Me.ChkDevelop = New System.Windows.Forms.CheckBox
		Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.chkAllUsers = New System.Windows.Forms.CheckBox
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
		Me.CmdExit.Location = New System.Drawing.Point(12, 272)
		Me.CmdExit.Name = "CmdExit"
		Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CmdExit.Size = New System.Drawing.Size(59, 37)
		Me.CmdExit.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.CmdExit, "خروج")
		Me.CmdExit.UseVisualStyleBackColor = False
		Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
		Me.CmdSave.Location = New System.Drawing.Point(77, 272)
		Me.CmdSave.Name = "CmdSave"
		Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CmdSave.Size = New System.Drawing.Size(59, 37)
		Me.CmdSave.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.CmdSave, "ثبت")
		Me.CmdSave.UseVisualStyleBackColor = False
		Me.ChkDevelop.BackColor = System.Drawing.SystemColors.Control
		Me.ChkDevelop.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkDevelop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkDevelop.Location = New System.Drawing.Point(695, 272)
		Me.ChkDevelop.Name = "ChkDevelop"
		Me.ChkDevelop.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ChkDevelop.Size = New System.Drawing.Size(123, 25)
		Me.ChkDevelop.TabIndex = 3
		Me.ChkDevelop.Text = "كاربران فعال"
		Me.ChkDevelop.UseVisualStyleBackColor = False
		Me.fgList.AllowDelete = True
		Me.fgList.AllowFiltering = True
		Me.fgList.AutoClipboard = True
		Me.fgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
		Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.fgList.Cols = 9
		Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
		Me.fgList.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
		Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.fgList.ExtendLastCol = True
		Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgList.Location = New System.Drawing.Point(12, 12)
		Me.fgList.Name = "fgList"
		Me.fgList.NodeClosedPicture = Nothing
		Me.fgList.NodeOpenPicture = Nothing
		Me.fgList.OutlineCol = -1
		Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fgList.Rows = 2
		Me.fgList.Size = New System.Drawing.Size(811, 254)
		Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
		Me.fgList.TabIndex = 4
		Me.fgList.TreeColor = System.Drawing.Color.DarkGray
		Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		Me.chkAllUsers.BackColor = System.Drawing.SystemColors.Control
		Me.chkAllUsers.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAllUsers.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAllUsers.Location = New System.Drawing.Point(512, 276)
		Me.chkAllUsers.Name = "chkAllUsers"
		Me.chkAllUsers.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkAllUsers.Size = New System.Drawing.Size(187, 17)
		Me.chkAllUsers.TabIndex = 5
		Me.chkAllUsers.Text = "ساخت کلیه کاربران (سرور جدید)"
		Me.chkAllUsers.UseVisualStyleBackColor = False
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(830, 317)
		Me.ControlBox = False
		Me.Controls.Add(Me.chkAllUsers)
		Me.Controls.Add(Me.fgList)
		Me.Controls.Add(Me.ChkDevelop)
		Me.Controls.Add(Me.CmdExit)
		Me.Controls.Add(Me.CmdSave)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAddUsers"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "معرفي  كاربران"
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Public WithEvents chkAllUsers As System.Windows.Forms.CheckBox
#End Region 
End Class
