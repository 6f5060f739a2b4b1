<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdetailGroup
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
    Public WithEvents contextpop_gcat As System.Windows.Forms.ContextMenuStrip
    Public WithEvents contextpop_temp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextpop_t1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents contextpop_new As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextpop_Modify As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextpop_del As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmdetailGroup))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.contextpop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.contextpop_temp = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextpop_t1 = New System.Windows.Forms.ToolStripSeparator()
        Me.contextpop_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextpop_Modify = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextpop_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExit = New System.Windows.Forms.ToolStripButton()
        Me.CmdExp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Command1 = New System.Windows.Forms.ToolStripButton()
        Me.Command2 = New System.Windows.Forms.ToolStripButton()
        Me.contextpop_gcat.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'contextpop_gcat
        '
        Me.contextpop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.contextpop_temp, Me.contextpop_t1, Me.contextpop_new, Me.contextpop_Modify, Me.contextpop_del})
        Me.contextpop_gcat.Name = "pop_gcat"
        Me.contextpop_gcat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.contextpop_gcat.Size = New System.Drawing.Size(104, 98)
        Me.contextpop_gcat.Text = "كمكي"
        '
        'contextpop_temp
        '
        Me.contextpop_temp.Name = "contextpop_temp"
        Me.contextpop_temp.Size = New System.Drawing.Size(103, 22)
        Me.contextpop_temp.Text = "نام"
        '
        'contextpop_t1
        '
        Me.contextpop_t1.Name = "contextpop_t1"
        Me.contextpop_t1.Size = New System.Drawing.Size(100, 6)
        '
        'contextpop_new
        '
        Me.contextpop_new.Name = "contextpop_new"
        Me.contextpop_new.Size = New System.Drawing.Size(103, 22)
        Me.contextpop_new.Text = "جديد"
        '
        'contextpop_Modify
        '
        Me.contextpop_Modify.Name = "contextpop_Modify"
        Me.contextpop_Modify.Size = New System.Drawing.Size(103, 22)
        Me.contextpop_Modify.Text = "اصلاح"
        '
        'contextpop_del
        '
        Me.contextpop_del.Name = "contextpop_del"
        Me.contextpop_del.Size = New System.Drawing.Size(103, 22)
        Me.contextpop_del.Text = "حذف"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 11 - Me.ImageList1.Images.Count : Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Circle_0.gif")
        Me.ImageList1.Images.SetKeyName(1, "About.gif")
        Me.ImageList1.Images.SetKeyName(2, "Circle_1.gif")
        Me.ImageList1.Images.SetKeyName(3, "Circle_2.gif")
        Me.ImageList1.Images.SetKeyName(4, "Circle_3.gif")
        Me.ImageList1.Images.SetKeyName(5, "Circle_4.gif")
        Me.ImageList1.Images.SetKeyName(6, "Circle_5.gif")
        Me.ImageList1.Images.SetKeyName(7, "Circle_6.gif")
        Me.ImageList1.Images.SetKeyName(8, "Circle_7.gif")
        Me.ImageList1.Images.SetKeyName(9, "Circle_8.gif")
        Me.ImageList1.Images.SetKeyName(10, "Circle_9.gif")
        '
        'TreeView1
        '
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(8, 28)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 1
        Me.TreeView1.Size = New System.Drawing.Size(663, 454)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 7
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Tan
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.CmdExit, Me.CmdExp, Me.ToolStripSeparator3, Me.Command1, Me.Command2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStrip1.Size = New System.Drawing.Size(683, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'CmdExit
        '
        Me.CmdExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(23, 22)
        Me.CmdExit.Text = "ToolStripButton1"
        Me.CmdExit.ToolTipText = "خروج"
        '
        'CmdExp
        '
        Me.CmdExp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdExp.Image = CType(resources.GetObject("CmdExp.Image"), System.Drawing.Image)
        Me.CmdExp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExp.Name = "CmdExp"
        Me.CmdExp.Size = New System.Drawing.Size(23, 22)
        Me.CmdExp.Text = "ToolStripButton2"
        Me.CmdExp.ToolTipText = "کاملا باز"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Command1
        '
        Me.Command1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(23, 22)
        Me.Command1.Text = "ToolStripButton1"
        Me.Command1.ToolTipText = "انتخاب گروه موردنظر"
        Me.Command1.Visible = False
        '
        'Command2
        '
        Me.Command2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(23, 22)
        Me.Command2.Text = "ToolStripButton2"
        Me.Command2.Visible = False
        '
        'frmdetailGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 520)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdetailGroup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ساختار درختي طبقات تفصيل"
        Me.contextpop_gcat.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdExp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Command1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Command2 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
