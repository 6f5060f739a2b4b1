<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            tw.Finish()
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanMain))
        Me.menuMainFile = New System.Windows.Forms.MenuItem()
        Me.menuItemSelSrc = New System.Windows.Forms.MenuItem()
        Me.menuItemScan = New System.Windows.Forms.MenuItem()
        Me.menuItemSepr = New System.Windows.Forms.MenuItem()
        Me.menuItemExit = New System.Windows.Forms.MenuItem()
        Me.mainFrameMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdSelScanner = New System.Windows.Forms.Button()
        Me.CmdScan = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdrotateLeft = New System.Windows.Forms.Button()
        Me.Cmdrotateright = New System.Windows.Forms.Button()
        Me.CmdLoadFrom = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RecImage = New System.Windows.Forms.PictureBox()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        CType(Me.RecImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuMainFile
        '
        Me.menuMainFile.Index = 0
        Me.menuMainFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuItemSelSrc, Me.menuItemScan, Me.menuItemSepr, Me.menuItemExit})
        Me.menuMainFile.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.menuMainFile.Text = "&اسکن"
        '
        'menuItemSelSrc
        '
        Me.menuItemSelSrc.Index = 0
        Me.menuItemSelSrc.MergeOrder = 11
        Me.menuItemSelSrc.Text = "&انتخاب اسکنر..."
        '
        'menuItemScan
        '
        Me.menuItemScan.Index = 1
        Me.menuItemScan.MergeOrder = 12
        Me.menuItemScan.Text = "&اسکن..."
        '
        'menuItemSepr
        '
        Me.menuItemSepr.Index = 2
        Me.menuItemSepr.MergeOrder = 19
        Me.menuItemSepr.Text = "-"
        '
        'menuItemExit
        '
        Me.menuItemExit.Index = 3
        Me.menuItemExit.MergeOrder = 21
        Me.menuItemExit.Text = "&خروج"
        '
        'mainFrameMenu
        '
        Me.mainFrameMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuMainFile})
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(12, 11)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(75, 29)
        Me.cmdExit.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'CmdSelScanner
        '
        Me.CmdSelScanner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSelScanner.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelScanner.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSelScanner.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSelScanner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelScanner.Image = CType(resources.GetObject("CmdSelScanner.Image"), System.Drawing.Image)
        Me.CmdSelScanner.Location = New System.Drawing.Point(952, 11)
        Me.CmdSelScanner.Name = "CmdSelScanner"
        Me.CmdSelScanner.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSelScanner.Size = New System.Drawing.Size(75, 29)
        Me.CmdSelScanner.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.CmdSelScanner, "انتخاب اسکنر")
        Me.CmdSelScanner.UseVisualStyleBackColor = True
        '
        'CmdScan
        '
        Me.CmdScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdScan.BackColor = System.Drawing.SystemColors.Control
        Me.CmdScan.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdScan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdScan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdScan.Image = CType(resources.GetObject("CmdScan.Image"), System.Drawing.Image)
        Me.CmdScan.Location = New System.Drawing.Point(871, 11)
        Me.CmdScan.Name = "CmdScan"
        Me.CmdScan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdScan.Size = New System.Drawing.Size(75, 29)
        Me.CmdScan.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.CmdScan, "اسکن")
        Me.CmdScan.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdrotateLeft)
        Me.GroupBox1.Controls.Add(Me.Cmdrotateright)
        Me.GroupBox1.Controls.Add(Me.CmdLoadFrom)
        Me.GroupBox1.Controls.Add(Me.CmdRet)
        Me.GroupBox1.Controls.Add(Me.cmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSelScanner)
        Me.GroupBox1.Controls.Add(Me.CmdScan)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 390)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1039, 47)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(239, 9)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(67, 33)
        Me.CmdSave.TabIndex = 57
        Me.CmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdSave, "ذخیره فایل")
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'CmdrotateLeft
        '
        Me.CmdrotateLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdrotateLeft.BackColor = System.Drawing.SystemColors.Control
        Me.CmdrotateLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdrotateLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdrotateLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdrotateLeft.Image = CType(resources.GetObject("CmdrotateLeft.Image"), System.Drawing.Image)
        Me.CmdrotateLeft.Location = New System.Drawing.Point(550, 9)
        Me.CmdrotateLeft.Name = "CmdrotateLeft"
        Me.CmdrotateLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdrotateLeft.Size = New System.Drawing.Size(40, 29)
        Me.CmdrotateLeft.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.CmdrotateLeft, "چرخش عکس راست")
        Me.CmdrotateLeft.UseVisualStyleBackColor = True
        '
        'Cmdrotateright
        '
        Me.Cmdrotateright.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmdrotateright.BackColor = System.Drawing.SystemColors.Control
        Me.Cmdrotateright.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmdrotateright.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Cmdrotateright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmdrotateright.Image = CType(resources.GetObject("Cmdrotateright.Image"), System.Drawing.Image)
        Me.Cmdrotateright.Location = New System.Drawing.Point(504, 9)
        Me.Cmdrotateright.Name = "Cmdrotateright"
        Me.Cmdrotateright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cmdrotateright.Size = New System.Drawing.Size(40, 29)
        Me.Cmdrotateright.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.Cmdrotateright, "چرخش عکس چپ")
        Me.Cmdrotateright.UseVisualStyleBackColor = True
        '
        'CmdLoadFrom
        '
        Me.CmdLoadFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdLoadFrom.BackColor = System.Drawing.SystemColors.Control
        Me.CmdLoadFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLoadFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLoadFrom.Image = CType(resources.GetObject("CmdLoadFrom.Image"), System.Drawing.Image)
        Me.CmdLoadFrom.Location = New System.Drawing.Point(166, 9)
        Me.CmdLoadFrom.Name = "CmdLoadFrom"
        Me.CmdLoadFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdLoadFrom.Size = New System.Drawing.Size(67, 33)
        Me.CmdLoadFrom.TabIndex = 54
        Me.CmdLoadFrom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdLoadFrom, "بارگذاری تصویر")
        Me.CmdLoadFrom.UseVisualStyleBackColor = True
        '
        'CmdRet
        '
        Me.CmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(93, 9)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(67, 33)
        Me.CmdRet.TabIndex = 53
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.CmdRet, "ذخیره فایل")
        Me.CmdRet.UseVisualStyleBackColor = True
        '
        'RecImage
        '
        Me.RecImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.RecImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecImage.Location = New System.Drawing.Point(0, 0)
        Me.RecImage.Name = "RecImage"
        Me.RecImage.Size = New System.Drawing.Size(1039, 390)
        Me.RecImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.RecImage.TabIndex = 190
        Me.RecImage.TabStop = False
        '
        'frmScanMain
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(1039, 437)
        Me.Controls.Add(Me.RecImage)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IsMdiContainer = True
        Me.Menu = Me.mainFrameMenu
        Me.Name = "frmScanMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.Text = "اسکن"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.RecImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private mainFrameMenu As System.Windows.Forms.MainMenu
    Private WithEvents menuItemExit As System.Windows.Forms.MenuItem
    Private WithEvents menuItemScan As System.Windows.Forms.MenuItem
    Private WithEvents menuItemSelSrc As System.Windows.Forms.MenuItem
    Private menuItemSepr As System.Windows.Forms.MenuItem
    Private menuMainFile As System.Windows.Forms.MenuItem

    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents CmdSelScanner As System.Windows.Forms.Button
    Public WithEvents CmdScan As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents RecImage As System.Windows.Forms.PictureBox
    Public WithEvents CmdLoadFrom As System.Windows.Forms.Button
    Public WithEvents CommonDialog1Open As OpenFileDialog
    Public WithEvents Cmdrotateright As Button
    Public WithEvents CmdrotateLeft As Button
    Public WithEvents CmdSave As System.Windows.Forms.Button
End Class
