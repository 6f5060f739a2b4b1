<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingsTree
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdAction As System.Windows.Forms.Button
    Public WithEvents tmrTree As System.Windows.Forms.Timer
    Public WithEvents settingTree As System.Windows.Forms.TreeView
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingsTree))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAction = New System.Windows.Forms.Button()
        Me.tmrTree = New System.Windows.Forms.Timer(Me.components)
        Me.settingTree = New System.Windows.Forms.TreeView()
        Me.nodeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'cmdAction
        '
        Me.cmdAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAction.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAction.Location = New System.Drawing.Point(891, 13)
        Me.cmdAction.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdAction.Name = "cmdAction"
        Me.cmdAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAction.Size = New System.Drawing.Size(113, 27)
        Me.cmdAction.TabIndex = 1
        Me.cmdAction.Text = "بازخواني"
        Me.cmdAction.UseVisualStyleBackColor = False
        '
        'tmrTree
        '
        Me.tmrTree.Enabled = True
        Me.tmrTree.Interval = 1000
        '
        'settingTree
        '
        Me.settingTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.settingTree.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.settingTree.ImageIndex = 0
        Me.settingTree.ImageList = Me.nodeImages
        Me.settingTree.Location = New System.Drawing.Point(0, 0)
        Me.settingTree.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.settingTree.Name = "settingTree"
        Me.settingTree.SelectedImageIndex = 0
        Me.settingTree.Size = New System.Drawing.Size(1046, 620)
        Me.settingTree.TabIndex = 0
        '
        'nodeImages
        '
        Me.nodeImages.ImageStream = CType(resources.GetObject("nodeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 14 - Me.nodeImages.Images.Count : Me.nodeImages.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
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
        Me.nodeImages.Images.SetKeyName(10, "16x16-letter-z-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(11, "16x16-letter-x-alphabet-icon.png")
        Me.nodeImages.Images.SetKeyName(12, "plus_over2.ico")
        Me.nodeImages.Images.SetKeyName(13, "pencil tool.ico")
        '
        'frmSettingsTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1046, 620)
        Me.Controls.Add(Me.cmdAction)
        Me.Controls.Add(Me.settingTree)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(4, 4)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmSettingsTree"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مرور تنظيمات سيستم"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nodeImages As System.Windows.Forms.ImageList
End Class
