<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccTreeview
    Inherits C1.Win.C1Input.DropDownForm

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccTreeview))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Accpop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mAccInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mAccModify = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_gname = New System.Windows.Forms.ToolStripMenuItem()
        Me.mAccDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.msep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mInsertSubG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mInsertTotal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mInsertAst = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.Accpop.SuspendLayout()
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
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.ItemHeight = 14
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(469, 349)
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
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Caramel"
        '
        'frmAccTreeview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 11.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClientSize = New System.Drawing.Size(469, 349)
        Me.Controls.Add(Me.TreeView1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FocusControl = Me.TreeView1
        Me.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "frmAccTreeview"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "نمودار درختي حسابها"
        Me.Accpop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
End Class
