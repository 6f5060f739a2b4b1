<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodLike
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents GoodName As System.Windows.Forms.TextBox
    Public WithEvents GoodCode As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodLike))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.GoodName = New System.Windows.Forms.TextBox()
        Me.GoodCode = New System.Windows.Forms.TextBox()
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
        Me.cmdCancel.Location = New System.Drawing.Point(62, 484)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(56, 37)
        Me.cmdCancel.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "عدم ثبت کالاي جديد")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(301, 484)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(56, 37)
        Me.cmdOk.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdOk, "ثبت کالاي جديد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'GoodName
        '
        Me.GoodName.AcceptsReturn = True
        Me.GoodName.BackColor = System.Drawing.SystemColors.Window
        Me.GoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GoodName.Location = New System.Drawing.Point(8, 16)
        Me.GoodName.MaxLength = 0
        Me.GoodName.Name = "GoodName"
        Me.GoodName.ReadOnly = True
        Me.GoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodName.Size = New System.Drawing.Size(237, 25)
        Me.GoodName.TabIndex = 1
        Me.GoodName.Text = "Text2"
        '
        'GoodCode
        '
        Me.GoodCode.AcceptsReturn = True
        Me.GoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.GoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GoodCode.Location = New System.Drawing.Point(251, 16)
        Me.GoodCode.MaxLength = 0
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.ReadOnly = True
        Me.GoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodCode.Size = New System.Drawing.Size(111, 25)
        Me.GoodCode.TabIndex = 0
        Me.GoodCode.Text = "Text1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(363, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = ":کالا جديد"
        '
        'fglist
        '
        Me.fglist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.fglist.Cols = 3
        Me.fglist.ColumnInfo = "3,1,0,0,0,90,Columns:0{Width:37;Name:""RowId"";Caption:""رديف"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""GoodCode"";Capti" & _
    "on:""کدکالا"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:""GoodName"";Caption:""نام کالا"";Style:""DataType:System.Strin" & _
    "g;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fglist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.Sizing
        Me.fglist.ExtendLastCol = True
        Me.fglist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglist.Location = New System.Drawing.Point(8, 47)
        Me.fglist.Name = "fglist"
        Me.fglist.NodeClosedPicture = Nothing
        Me.fglist.NodeOpenPicture = Nothing
        Me.fglist.OutlineCol = -1
        Me.fglist.Rows = 2
        Me.fglist.Size = New System.Drawing.Size(417, 431)
        Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
        Me.fglist.TabIndex = 6
        Me.fglist.TreeColor = System.Drawing.Color.DarkGray
        Me.fglist.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmGoodLike
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(431, 530)
        Me.Controls.Add(Me.fglist)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.GoodName)
        Me.Controls.Add(Me.GoodCode)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmGoodLike"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "کالاهاي  متشابه"
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
