<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrpGoodTree
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents pop_gcat As System.Windows.Forms.ContextMenuStrip
    Public WithEvents pop_temp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_t1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents pop_new As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_Modify As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_del As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrpGoodTree))
        Me.pop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pop_temp = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_t1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pop_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_Modify = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pop_gcat.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pop_gcat
        '
        Me.pop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pop_temp, Me.pop_t1, Me.pop_new, Me.pop_Modify, Me.pop_del})
        Me.pop_gcat.Name = "pop_gcat"
        Me.pop_gcat.Size = New System.Drawing.Size(104, 98)
        Me.pop_gcat.Text = "كمكي"
        '
        'pop_temp
        '
        Me.pop_temp.Name = "pop_temp"
        Me.pop_temp.Size = New System.Drawing.Size(103, 22)
        Me.pop_temp.Text = "نام"
        '
        'pop_t1
        '
        Me.pop_t1.Name = "pop_t1"
        Me.pop_t1.Size = New System.Drawing.Size(100, 6)
        '
        'pop_new
        '
        Me.pop_new.Name = "pop_new"
        Me.pop_new.Size = New System.Drawing.Size(103, 22)
        Me.pop_new.Text = "جديد"
        '
        'pop_Modify
        '
        Me.pop_Modify.Name = "pop_Modify"
        Me.pop_Modify.Size = New System.Drawing.Size(103, 22)
        Me.pop_Modify.Text = "اصلاح"
        '
        'pop_del
        '
        Me.pop_del.Name = "pop_del"
        Me.pop_del.Size = New System.Drawing.Size(103, 22)
        Me.pop_del.Text = "حذف"
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(11, 17)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command2.Size = New System.Drawing.Size(64, 29)
        Me.Command2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Command2, "انصراف")
        Me.Command2.UseVisualStyleBackColor = False
        Me.Command2.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(101, 17)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(64, 29)
        Me.Command1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Command1, "تاييد")
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command1.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(514, 374)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 3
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.Command1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Command2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(514, 432)
        Me.SplitContainer1.SplitterDistance = 374
        Me.SplitContainer1.TabIndex = 4
        '
        'frmGrpGoodTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 432)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmGrpGoodTree"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ساختار درختي طبقات كالا"
        Me.pop_gcat.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
