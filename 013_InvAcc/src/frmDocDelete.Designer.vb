<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocDelete

    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents _chkForm_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkForm_0 As System.Windows.Forms.CheckBox
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents chkForm As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocDelete))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdExportExcel = New System.Windows.Forms.Button()
        Me._chkForm_1 = New System.Windows.Forms.CheckBox()
        Me._chkForm_0 = New System.Windows.Forms.CheckBox()
        Me.chkForm = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PrgInsDelDoc = New System.Windows.Forms.ProgressBar()
        Me.lblDesc = New System.Windows.Forms.Label()
        CType(Me.chkForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(77, 336)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(71, 42)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "حذف اسناد")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(8, 336)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(63, 42)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdExportExcel
        '
        Me.CmdExportExcel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExportExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExportExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExportExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExportExcel.Image = CType(resources.GetObject("CmdExportExcel.Image"), System.Drawing.Image)
        Me.CmdExportExcel.Location = New System.Drawing.Point(154, 336)
        Me.CmdExportExcel.Name = "CmdExportExcel"
        Me.CmdExportExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExportExcel.Size = New System.Drawing.Size(71, 42)
        Me.CmdExportExcel.TabIndex = 23
        Me.CmdExportExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdExportExcel, "حذف اسناد")
        Me.CmdExportExcel.UseVisualStyleBackColor = False
        '
        '_chkForm_1
        '
        Me._chkForm_1.BackColor = System.Drawing.Color.Transparent
        Me._chkForm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkForm_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._chkForm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkForm.SetIndex(Me._chkForm_1, CType(1, Short))
        Me._chkForm_1.Location = New System.Drawing.Point(807, 346)
        Me._chkForm_1.Name = "_chkForm_1"
        Me._chkForm_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._chkForm_1.Size = New System.Drawing.Size(113, 21)
        Me._chkForm_1.TabIndex = 4
        Me._chkForm_1.Text = " رفع انتخاب همه"
        Me._chkForm_1.UseVisualStyleBackColor = False
        '
        '_chkForm_0
        '
        Me._chkForm_0.BackColor = System.Drawing.Color.Transparent
        Me._chkForm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkForm_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._chkForm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkForm.SetIndex(Me._chkForm_0, CType(0, Short))
        Me._chkForm_0.Location = New System.Drawing.Point(954, 346)
        Me._chkForm_0.Name = "_chkForm_0"
        Me._chkForm_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._chkForm_0.Size = New System.Drawing.Size(93, 21)
        Me._chkForm_0.TabIndex = 3
        Me._chkForm_0.Text = "انتخاب همه"
        Me._chkForm_0.UseVisualStyleBackColor = False
        '
        'fglist
        '
        Me.fglist.AutoClipboard = True
        Me.fglist.BackColorSel = System.Drawing.SystemColors.Window
        Me.fglist.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fglist.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataOnly
        Me.fglist.Cols = 16
        Me.fglist.ColumnInfo = resources.GetString("fglist.ColumnInfo")
        Me.fglist.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fglist.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fglist.ExtendLastCol = True
        Me.fglist.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglist.Location = New System.Drawing.Point(8, 3)
        Me.fglist.Name = "fglist"
        Me.fglist.NodeClosedPicture = CType(resources.GetObject("fglist.NodeClosedPicture"), System.Drawing.Image)
        Me.fglist.NodeOpenPicture = CType(resources.GetObject("fglist.NodeOpenPicture"), System.Drawing.Image)
        Me.fglist.OutlineCol = -1
        Me.fglist.Rows = 1
        Me.fglist.SheetBorder = System.Drawing.SystemColors.ControlText
        Me.fglist.Size = New System.Drawing.Size(1048, 327)
        Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
        Me.fglist.TabIndex = 5
        Me.fglist.Tree.Indent = 16
        Me.fglist.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.fglist.Tree.NodeImageCollapsed = CType(resources.GetObject("fglist.Tree.NodeImageCollapsed"), System.Drawing.Image)
        Me.fglist.Tree.NodeImageExpanded = CType(resources.GetObject("fglist.Tree.NodeImageExpanded"), System.Drawing.Image)
        Me.fglist.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Leaf
        Me.fglist.TreeColor = System.Drawing.Color.DarkGray
        Me.fglist.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'PrgInsDelDoc
        '
        Me.PrgInsDelDoc.Location = New System.Drawing.Point(8, 393)
        Me.PrgInsDelDoc.Name = "PrgInsDelDoc"
        Me.PrgInsDelDoc.Size = New System.Drawing.Size(217, 17)
        Me.PrgInsDelDoc.TabIndex = 21
        Me.PrgInsDelDoc.Visible = False
        '
        'lblDesc
        '
        Me.lblDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDesc.ForeColor = System.Drawing.Color.Purple
        Me.lblDesc.Location = New System.Drawing.Point(360, 370)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDesc.Size = New System.Drawing.Size(687, 40)
        Me.lblDesc.TabIndex = 22
        Me.lblDesc.Text = "فعالیت"
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmDocDelete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1059, 419)
        Me.Controls.Add(Me.CmdExportExcel)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.PrgInsDelDoc)
        Me.Controls.Add(Me.fglist)
        Me.Controls.Add(Me._chkForm_1)
        Me.Controls.Add(Me._chkForm_0)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdExit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocDelete"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "حذف اسناد انبار"
        CType(Me.chkForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PrgInsDelDoc As System.Windows.Forms.ProgressBar
    Public WithEvents lblDesc As System.Windows.Forms.Label
    Public WithEvents CmdExportExcel As System.Windows.Forms.Button
End Class
