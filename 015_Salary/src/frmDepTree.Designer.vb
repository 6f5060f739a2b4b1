<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDepTree
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepTree))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExp = New System.Windows.Forms.ToolStripButton()
        Me.CmdChap = New System.Windows.Forms.ToolStripButton()
        Me.contextpop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.contextpop_temp = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextpop_t1 = New System.Windows.Forms.ToolStripSeparator()
        Me.contextpop_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextpop_Modify = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextpop_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.contextpop_gcat.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.CmdExit, Me.ToolStripSeparator2, Me.CmdExp, Me.CmdChap})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStrip1.Size = New System.Drawing.Size(789, 25)
        Me.ToolStrip1.TabIndex = 7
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
        'CmdChap
        '
        Me.CmdChap.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdChap.Image = CType(resources.GetObject("CmdChap.Image"), System.Drawing.Image)
        Me.CmdChap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdChap.Name = "CmdChap"
        Me.CmdChap.Size = New System.Drawing.Size(23, 22)
        Me.CmdChap.Text = "ToolStripButton1"
        '
        'contextpop_gcat
        '
        Me.contextpop_gcat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.contextpop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.contextpop_temp, Me.contextpop_t1, Me.contextpop_new, Me.contextpop_Modify, Me.contextpop_del})
        Me.contextpop_gcat.Name = "pop_gcat"
        Me.contextpop_gcat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.contextpop_gcat.Size = New System.Drawing.Size(102, 98)
        Me.contextpop_gcat.Text = "كمكي"
        '
        'contextpop_temp
        '
        Me.contextpop_temp.Name = "contextpop_temp"
        Me.contextpop_temp.Size = New System.Drawing.Size(101, 22)
        Me.contextpop_temp.Text = "نام"
        Me.contextpop_temp.Visible = False
        '
        'contextpop_t1
        '
        Me.contextpop_t1.Name = "contextpop_t1"
        Me.contextpop_t1.Size = New System.Drawing.Size(98, 6)
        '
        'contextpop_new
        '
        Me.contextpop_new.Name = "contextpop_new"
        Me.contextpop_new.Size = New System.Drawing.Size(101, 22)
        Me.contextpop_new.Text = "جديد"
        '
        'contextpop_Modify
        '
        Me.contextpop_Modify.Name = "contextpop_Modify"
        Me.contextpop_Modify.Size = New System.Drawing.Size(101, 22)
        Me.contextpop_Modify.Text = "اصلاح"
        '
        'contextpop_del
        '
        Me.contextpop_del.Name = "contextpop_del"
        Me.contextpop_del.Size = New System.Drawing.Size(101, 22)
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
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 1
        Me.TreeView1.Size = New System.Drawing.Size(789, 410)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 9
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Command2.Location = New System.Drawing.Point(28, 10)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command2.Size = New System.Drawing.Size(81, 34)
        Me.Command2.TabIndex = 11
        Me.Command2.Text = "انصراف"
        Me.Command2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command2.UseVisualStyleBackColor = False
        Me.Command2.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Command1.Location = New System.Drawing.Point(135, 10)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(93, 34)
        Me.Command1.TabIndex = 10
        Me.Command1.Text = "تاييد"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command1.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Command1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Command2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(789, 461)
        Me.SplitContainer1.SplitterDistance = 410
        Me.SplitContainer1.TabIndex = 12
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(454, 134)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 76)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'frmDepTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 486)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimizeBox = False
        Me.Name = "frmDepTree"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ساختار سازماني "
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.contextpop_gcat.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExp As System.Windows.Forms.ToolStripButton
    Public WithEvents contextpop_gcat As System.Windows.Forms.ContextMenuStrip
    Public WithEvents contextpop_temp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextpop_t1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents contextpop_new As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextpop_Modify As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextpop_del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CmdChap As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PictureBox1 As PictureBox
End Class
