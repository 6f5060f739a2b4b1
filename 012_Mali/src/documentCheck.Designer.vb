<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class documentCheck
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
	Public WithEvents _cmdChangeAll_0 As System.Windows.Forms.Button
	Public WithEvents _cmdChangeAll_1 As System.Windows.Forms.Button
	Public WithEvents _cmdChangeAll_2 As System.Windows.Forms.Button
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents cmdChangeAll As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(documentCheck))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me._cmdChangeAll_0 = New System.Windows.Forms.Button()
        Me._cmdChangeAll_1 = New System.Windows.Forms.Button()
        Me._cmdChangeAll_2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdChangeAll = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.documentInfo = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.cmdChangeAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.documentInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(12, 466)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(61, 33)
        Me.cmdExit.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        '_cmdChangeAll_0
        '
        Me._cmdChangeAll_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdChangeAll_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdChangeAll_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdChangeAll_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdChangeAll_0.Image = CType(resources.GetObject("_cmdChangeAll_0.Image"), System.Drawing.Image)
        Me.cmdChangeAll.SetIndex(Me._cmdChangeAll_0, CType(0, Short))
        Me._cmdChangeAll_0.Location = New System.Drawing.Point(545, 466)
        Me._cmdChangeAll_0.Name = "_cmdChangeAll_0"
        Me._cmdChangeAll_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdChangeAll_0.Size = New System.Drawing.Size(107, 33)
        Me._cmdChangeAll_0.TabIndex = 3
        Me._cmdChangeAll_0.Text = "بررسي نشده"
        Me._cmdChangeAll_0.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._cmdChangeAll_0.UseVisualStyleBackColor = False
        '
        '_cmdChangeAll_1
        '
        Me._cmdChangeAll_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdChangeAll_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdChangeAll_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdChangeAll_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdChangeAll_1.Image = CType(resources.GetObject("_cmdChangeAll_1.Image"), System.Drawing.Image)
        Me.cmdChangeAll.SetIndex(Me._cmdChangeAll_1, CType(1, Short))
        Me._cmdChangeAll_1.Location = New System.Drawing.Point(432, 466)
        Me._cmdChangeAll_1.Name = "_cmdChangeAll_1"
        Me._cmdChangeAll_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdChangeAll_1.Size = New System.Drawing.Size(107, 33)
        Me._cmdChangeAll_1.TabIndex = 2
        Me._cmdChangeAll_1.Text = "تاييد نشده"
        Me._cmdChangeAll_1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._cmdChangeAll_1.UseVisualStyleBackColor = False
        '
        '_cmdChangeAll_2
        '
        Me._cmdChangeAll_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdChangeAll_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdChangeAll_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdChangeAll_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdChangeAll_2.Image = CType(resources.GetObject("_cmdChangeAll_2.Image"), System.Drawing.Image)
        Me.cmdChangeAll.SetIndex(Me._cmdChangeAll_2, CType(2, Short))
        Me._cmdChangeAll_2.Location = New System.Drawing.Point(319, 466)
        Me._cmdChangeAll_2.Name = "_cmdChangeAll_2"
        Me._cmdChangeAll_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdChangeAll_2.Size = New System.Drawing.Size(107, 33)
        Me._cmdChangeAll_2.TabIndex = 1
        Me._cmdChangeAll_2.Text = "تاييد شده"
        Me._cmdChangeAll_2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._cmdChangeAll_2.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(658, 475)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(116, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = ":انتخاب همه به عنوان "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'documentInfo
        '
        Me.documentInfo.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.documentInfo.Cols = 12
        Me.documentInfo.ColumnInfo = resources.GetString("documentInfo.ColumnInfo")
        Me.documentInfo.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.documentInfo.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.documentInfo.ExtendLastCol = True
        Me.documentInfo.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.documentInfo.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.documentInfo.Location = New System.Drawing.Point(1, 3)
        Me.documentInfo.Name = "documentInfo"
        Me.documentInfo.NodeClosedPicture = Nothing
        Me.documentInfo.NodeOpenPicture = Nothing
        Me.documentInfo.OutlineCol = -1
        Me.documentInfo.Rows = 2
        Me.documentInfo.Size = New System.Drawing.Size(794, 457)
        Me.documentInfo.StyleInfo = resources.GetString("documentInfo.StyleInfo")
        Me.documentInfo.TabIndex = 5
        Me.documentInfo.TreeColor = System.Drawing.Color.DarkGray
        Me.documentInfo.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'documentCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 507)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.documentInfo)
        Me.Controls.Add(Me._cmdChangeAll_0)
        Me.Controls.Add(Me._cmdChangeAll_1)
        Me.Controls.Add(Me._cmdChangeAll_2)
        Me.Controls.Add(Me.Label7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "documentCheck"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تاييد اسناد"
        CType(Me.cmdChangeAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.documentInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents documentInfo As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Public WithEvents cmdExit As System.Windows.Forms.Button
#End Region
End Class
