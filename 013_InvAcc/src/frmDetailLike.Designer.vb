<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetailLike
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents DetailDesc As System.Windows.Forms.TextBox
	Public WithEvents DetailCode As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetailLike))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.DetailDesc = New System.Windows.Forms.TextBox()
        Me.DetailCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.Location = New System.Drawing.Point(18, 498)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(160, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "عدم ثبت تفضيل جديد"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.Location = New System.Drawing.Point(244, 498)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(160, 25)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "ثبت تفضيل جديد"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'DetailDesc
        '
        Me.DetailDesc.AcceptsReturn = True
        Me.DetailDesc.BackColor = System.Drawing.SystemColors.Window
        Me.DetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailDesc.Location = New System.Drawing.Point(8, 16)
        Me.DetailDesc.MaxLength = 0
        Me.DetailDesc.Name = "DetailDesc"
        Me.DetailDesc.ReadOnly = True
        Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailDesc.Size = New System.Drawing.Size(240, 22)
        Me.DetailDesc.TabIndex = 1
        Me.DetailDesc.Text = "Text2"
        Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailCode
        '
        Me.DetailCode.AcceptsReturn = True
        Me.DetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.DetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailCode.Location = New System.Drawing.Point(246, 16)
        Me.DetailCode.MaxLength = 0
        Me.DetailCode.Name = "DetailCode"
        Me.DetailCode.ReadOnly = True
        Me.DetailCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailCode.Size = New System.Drawing.Size(111, 22)
        Me.DetailCode.TabIndex = 0
        Me.DetailCode.Text = "Text1"
        Me.DetailCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(362, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = ":تفضيل جديد"
        '
        'fglist
        '
        Me.fglist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fglist.Cols = 3
        Me.fglist.ColumnInfo = "3,1,0,0,0,90,Columns:0{Width:44;Name:""RowId"";Caption:""رديف"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width" & _
    ":100;Name:""DetailAccCode"";Caption:""کدتفضيل"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:265;Name:""DetailAccDesc"";Captio" & _
    "n:""شرح تفضيل"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fglist.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fglist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fglist.ExtendLastCol = True
        Me.fglist.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglist.Location = New System.Drawing.Point(8, 47)
        Me.fglist.Name = "fglist"
        Me.fglist.NodeClosedPicture = Nothing
        Me.fglist.NodeOpenPicture = Nothing
        Me.fglist.OutlineCol = -1
        Me.fglist.Rows = 2
        Me.fglist.Size = New System.Drawing.Size(416, 443)
        Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
        Me.fglist.TabIndex = 6
        Me.fglist.TreeColor = System.Drawing.Color.DarkGray
        Me.fglist.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmDetailLike
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(431, 530)
        Me.Controls.Add(Me.fglist)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.DetailDesc)
        Me.Controls.Add(Me.DetailCode)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDetailLike"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تفضيل هاي متشابه"
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
