<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMethodTreeNet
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
    Public WithEvents CmdClose As System.Windows.Forms.Button
    Public WithEvents CmdOk As System.Windows.Forms.Button
    Public WithEvents pop_gcat As System.Windows.Forms.ContextMenuStrip
    Public WithEvents pop_temp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_t1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents pop_new As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_Modify As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_del As System.Windows.Forms.ToolStripMenuItem
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMethodTreeNet))
        Me.pop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Pop_ExpandAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pop_CollapsedAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pop_t3 = New System.Windows.Forms.ToolStripSeparator()
        Me.pop_temp = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_t1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Pop_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pop_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pop_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pop_t2 = New System.Windows.Forms.ToolStripSeparator()
        Me.pop_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_Modify = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.nodeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pop_gcat.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pop_gcat
        '
        Me.pop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Pop_ExpandAll, Me.Pop_CollapsedAll, Me.Pop_t3, Me.pop_temp, Me.pop_t1, Me.Pop_Copy, Me.Pop_Paste, Me.Pop_Cut, Me.Pop_t2, Me.pop_new, Me.pop_Modify, Me.pop_del})
        Me.pop_gcat.Name = "pop_gcat"
        Me.pop_gcat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pop_gcat.Size = New System.Drawing.Size(134, 220)
        Me.pop_gcat.Text = "كمكي"
        '
        'Pop_ExpandAll
        '
        Me.Pop_ExpandAll.Name = "Pop_ExpandAll"
        Me.Pop_ExpandAll.Size = New System.Drawing.Size(133, 22)
        Me.Pop_ExpandAll.Text = "بازکردن همه"
        '
        'Pop_CollapsedAll
        '
        Me.Pop_CollapsedAll.Name = "Pop_CollapsedAll"
        Me.Pop_CollapsedAll.Size = New System.Drawing.Size(133, 22)
        Me.Pop_CollapsedAll.Text = "بستن همه"
        '
        'Pop_t3
        '
        Me.Pop_t3.Name = "Pop_t3"
        Me.Pop_t3.Size = New System.Drawing.Size(130, 6)
        '
        'pop_temp
        '
        Me.pop_temp.Name = "pop_temp"
        Me.pop_temp.Size = New System.Drawing.Size(133, 22)
        Me.pop_temp.Text = "نام"
        '
        'pop_t1
        '
        Me.pop_t1.Name = "pop_t1"
        Me.pop_t1.Size = New System.Drawing.Size(130, 6)
        '
        'Pop_Copy
        '
        Me.Pop_Copy.Name = "Pop_Copy"
        Me.Pop_Copy.Size = New System.Drawing.Size(133, 22)
        Me.Pop_Copy.Text = "کپی"
        '
        'Pop_Paste
        '
        Me.Pop_Paste.Name = "Pop_Paste"
        Me.Pop_Paste.Size = New System.Drawing.Size(133, 22)
        Me.Pop_Paste.Text = "چسباندن"
        '
        'Pop_Cut
        '
        Me.Pop_Cut.Name = "Pop_Cut"
        Me.Pop_Cut.Size = New System.Drawing.Size(133, 22)
        Me.Pop_Cut.Text = "برش"
        '
        'Pop_t2
        '
        Me.Pop_t2.Name = "Pop_t2"
        Me.Pop_t2.Size = New System.Drawing.Size(130, 6)
        '
        'pop_new
        '
        Me.pop_new.Name = "pop_new"
        Me.pop_new.Size = New System.Drawing.Size(133, 22)
        Me.pop_new.Text = "جديد"
        '
        'pop_Modify
        '
        Me.pop_Modify.Name = "pop_Modify"
        Me.pop_Modify.Size = New System.Drawing.Size(133, 22)
        Me.pop_Modify.Text = "اصلاح"
        '
        'pop_del
        '
        Me.pop_del.Name = "pop_del"
        Me.pop_del.Size = New System.Drawing.Size(133, 22)
        Me.pop_del.Text = "حذف"
        '
        'CmdClose
        '
        Me.CmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.CmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdClose.Image = CType(resources.GetObject("CmdClose.Image"), System.Drawing.Image)
        Me.CmdClose.Location = New System.Drawing.Point(14, 6)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdClose.Size = New System.Drawing.Size(75, 46)
        Me.CmdClose.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.CmdClose, "انصراف")
        Me.CmdClose.UseVisualStyleBackColor = False
        Me.CmdClose.Visible = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(119, 6)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdOk.Size = New System.Drawing.Size(75, 46)
        Me.CmdOk.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CmdOk, "تاييد")
        Me.CmdOk.UseVisualStyleBackColor = False
        Me.CmdOk.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.nodeImages
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(822, 418)
        Me.TreeView1.StateImageList = Me.nodeImages
        Me.TreeView1.TabIndex = 3
        '
        'nodeImages
        '
        Me.nodeImages.ImageStream = CType(resources.GetObject("nodeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 13 - Me.nodeImages.Images.Count : Me.nodeImages.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.nodeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.nodeImages.Images.SetKeyName(0, "16x16-letter-Non-alphabet-icon .png")
        Me.nodeImages.Images.SetKeyName(1, "16x16-letter-u-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(2, "16x16-letter-p-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(3, "16x16-letter-m-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(4, "16x16-letter-r-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(5, "16x16-letter-d-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(6, "16x16-letter-f-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(7, "16x16-letter-q-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(8, "16x16-letter-c-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(9, "16x16-letter-w-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(10, "16x16-letter-x-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(11, "plus_over2.ico")
        Me.nodeImages.Images.SetKeyName(12, "pencil tool.ico")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdOk)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdClose)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(822, 477)
        Me.SplitContainer1.SplitterDistance = 418
        Me.SplitContainer1.TabIndex = 4
        '
        'frmMethodTreeNet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(822, 477)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmMethodTreeNet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Tag = "10177"
        Me.Text = "روشهاي گردش اطلاعات"
        Me.pop_gcat.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents nodeImages As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Pop_t2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Pop_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pop_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pop_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pop_ExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pop_CollapsedAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pop_t3 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
