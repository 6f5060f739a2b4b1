<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocationTree
    Inherits C1.Win.C1Input.DropDownForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocationTree))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnRefresh = New C1.Win.C1Input.C1Button()
        Me.BtnFindClose = New C1.Win.C1Input.C1Button()
        Me.txtfind = New System.Windows.Forms.TextBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.pop_gcat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pop_temp = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_t1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pop_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_Modify = New System.Windows.Forms.ToolStripMenuItem()
        Me.pop_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.CmdClose = New C1.Win.C1Input.C1Button()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.BtnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnFindClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pop_gcat.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.CmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 5 - Me.ImageList1.Images.Count : Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "edit-2.ico")
        Me.ImageList1.Images.SetKeyName(1, "database.ico")
        Me.ImageList1.Images.SetKeyName(2, "home.ico")
        Me.ImageList1.Images.SetKeyName(3, "grid select column-2.ico")
        Me.ImageList1.Images.SetKeyName(4, "grid row insert-2.ico")
        '
        'BtnRefresh
        '
        Me.BtnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"), System.Drawing.Image)
        Me.BtnRefresh.Location = New System.Drawing.Point(123, 3)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(19, 21)
        Me.BtnRefresh.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.BtnRefresh, "بروزرسانی مکان ها")
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'BtnFindClose
        '
        Me.BtnFindClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFindClose.Image = CType(resources.GetObject("BtnFindClose.Image"), System.Drawing.Image)
        Me.BtnFindClose.Location = New System.Drawing.Point(92, 3)
        Me.BtnFindClose.Name = "BtnFindClose"
        Me.BtnFindClose.Size = New System.Drawing.Size(19, 21)
        Me.BtnFindClose.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.BtnFindClose, "شروع جستجو")
        Me.BtnFindClose.UseVisualStyleBackColor = True
        '
        'txtfind
        '
        Me.txtfind.Location = New System.Drawing.Point(3, 3)
        Me.txtfind.Name = "txtfind"
        Me.txtfind.Size = New System.Drawing.Size(87, 21)
        Me.txtfind.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtfind, "براي جستجو مي‌توانيد از + براي تركيب چند كلمه دلخواه استفاده كنيد‌")
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.ItemHeight = 17
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.RightToLeftLayout = True
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.ShowLines = False
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.ShowPlusMinus = False
        Me.TreeView1.ShowRootLines = False
        Me.TreeView1.Size = New System.Drawing.Size(670, 292)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 0
        '
        'pop_gcat
        '
        Me.pop_gcat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pop_temp, Me.pop_t1, Me.pop_new, Me.pop_Modify, Me.pop_del})
        Me.pop_gcat.Name = "pop_gcat"
        Me.pop_gcat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.IsSplitterFixed = True
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BtnRefresh)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BtnFindClose)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtfind)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.CmdClose)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(670, 337)
        Me.SplitContainerControl1.SplitterPosition = 40
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "جدا"
        '
        'CmdClose
        '
        Me.CmdClose.Image = CType(resources.GetObject("CmdClose.Image"), System.Drawing.Image)
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.Location = New System.Drawing.Point(9, 3)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(87, 31)
        Me.CmdClose.TabIndex = 0
        Me.CmdClose.Text = "خروج"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        For ImgNo As Integer = 1 To 4 - Me.ImageCollection1.Images.Count : Me.ImageCollection1.Images.Add(New System.Drawing.Bitmap(32, 32)) : Next
        Me.ImageCollection1.Images.SetKeyName(0, "hand point.ico")
        Me.ImageCollection1.Images.SetKeyName(1, "home.ico")
        Me.ImageCollection1.Images.SetKeyName(2, "grid select column-2.ico")
        Me.ImageCollection1.Images.SetKeyName(3, "grid row insert-2.ico")
        '
        'frmLocationTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 337)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FocusControl = Me.TreeView1
        Me.Name = "frmLocationTree"
        Me.Options = C1.Win.C1Input.DropDownFormOptionsFlags.SizeGrip Or C1.Win.C1Input.DropDownFormOptionsFlags.AutoCloseOnChange Or C1.Win.C1Input.DropDownFormOptionsFlags.AutoCloseOnEsc
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "تعیین استقرار کالا در انبار"
        CType(Me.BtnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnFindClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pop_gcat.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.CmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents pop_gcat As System.Windows.Forms.ContextMenuStrip
    Public WithEvents pop_temp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_t1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents pop_new As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_Modify As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pop_del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Private WithEvents CmdClose As C1.Win.C1Input.C1Button
    Public WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Private WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents BtnFindClose As C1.Win.C1Input.C1Button
    Friend WithEvents txtfind As TextBox
    Friend WithEvents BtnRefresh As C1.Win.C1Input.C1Button
End Class
