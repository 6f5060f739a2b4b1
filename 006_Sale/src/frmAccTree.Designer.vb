<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccTree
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
    Public WithEvents Accpop As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mAccInsert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mAccModify As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_paste As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_gname As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mAccDel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents msep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mInsertSubG As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mInsertTotal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mInsertAst As System.Windows.Forms.ToolStripMenuItem
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccTree))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Accpop = New System.Windows.Forms.ContextMenuStrip(components)
        Me.mAccInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mAccModify = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_gname = New System.Windows.Forms.ToolStripMenuItem()
        Me.mAccDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.msep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mInsertSubG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mInsertTotal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mInsertAst = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdCol = New System.Windows.Forms.ToolStripButton()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Accpop.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Accpop
        '
        Me.Accpop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mAccInsert, Me.mAccModify, Me.pop_paste, Me.pop_gname, Me.mAccDel, Me.msep2, Me.mInsertSubG, Me.mInsertTotal, Me.mInsertAst})
        Me.Accpop.Name = "Accpop"
        Me.Accpop.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Accpop.Size = New System.Drawing.Size(157, 186)
        Me.Accpop.Text = "mpopforAccTree"
        '
        'mAccInsert
        '
        Me.mAccInsert.Name = "mAccInsert"
        Me.mAccInsert.Size = New System.Drawing.Size(156, 22)
        Me.mAccInsert.Text = "درج"
        '
        'mAccModify
        '
        Me.mAccModify.Name = "mAccModify"
        Me.mAccModify.Size = New System.Drawing.Size(156, 22)
        Me.mAccModify.Text = "اصلاح"
        '
        'pop_paste
        '
        Me.pop_paste.Name = "pop_paste"
        Me.pop_paste.Size = New System.Drawing.Size(156, 22)
        Me.pop_paste.Text = "چسباندن"
        '
        'pop_gname
        '
        Me.pop_gname.Name = "pop_gname"
        Me.pop_gname.Size = New System.Drawing.Size(156, 22)
        Me.pop_gname.Text = "نام"
        '
        'mAccDel
        '
        Me.mAccDel.Name = "mAccDel"
        Me.mAccDel.Size = New System.Drawing.Size(156, 22)
        Me.mAccDel.Text = "حذف"
        '
        'msep2
        '
        Me.msep2.Name = "msep2"
        Me.msep2.Size = New System.Drawing.Size(153, 6)
        '
        'mInsertSubG
        '
        Me.mInsertSubG.Name = "mInsertSubG"
        Me.mInsertSubG.Size = New System.Drawing.Size(156, 22)
        Me.mInsertSubG.Text = "درج زير گروه"
        '
        'mInsertTotal
        '
        Me.mInsertTotal.Name = "mInsertTotal"
        Me.mInsertTotal.Size = New System.Drawing.Size(156, 22)
        Me.mInsertTotal.Text = "درج حساب كل"
        '
        'mInsertAst
        '
        Me.mInsertAst.Name = "mInsertAst"
        Me.mInsertAst.Size = New System.Drawing.Size(156, 22)
        Me.mInsertAst.Text = "درج حساب معين"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Tan
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.CmdExit, Me.ToolStripSeparator2, Me.CmdExp, Me.ToolStripSeparator3, Me.CmdCol})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStrip1.Size = New System.Drawing.Size(617, 25)
        Me.ToolStrip1.TabIndex = 4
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'CmdCol
        '
        Me.CmdCol.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdCol.Image = CType(resources.GetObject("CmdCol.Image"), System.Drawing.Image)
        Me.CmdCol.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdCol.Name = "CmdCol"
        Me.CmdCol.Size = New System.Drawing.Size(23, 22)
        Me.CmdCol.Text = "ToolStripButton1"
        Me.CmdCol.ToolTipText = "کاملا بسته"
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 25)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(617, 381)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 5
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 6 - Me.ImageList1.Images.Count : Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'frmAccTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 406)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccTree"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "نمودار درختي حسابها"
        Me.Accpop.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExp As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdCol As System.Windows.Forms.ToolStripButton
#End Region
End Class
