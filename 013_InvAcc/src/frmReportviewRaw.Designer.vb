<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmReportviewRaw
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
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents mergeCheck As System.Windows.Forms.CheckBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents ExpXML As System.Windows.Forms.Button
    Public WithEvents returnButton As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtQuery As System.Windows.Forms.TextBox
    Public WithEvents txtMessageShow As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportviewRaw))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button()
        Me.returnButton = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.ExpXML = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.rsQuery = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.rsQuerySource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.mergeCheck = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtQuery = New System.Windows.Forms.TextBox()
        Me.txtMessageShow = New System.Windows.Forms.TextBox()
        Me.viewGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Frame3.SuspendLayout()
        CType(Me.rsQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rsQuery.SuspendLayout()
        CType(Me.rsQuerySource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.Ivory
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(253, 9)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(42, 34)
        Me.Command1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Command1, "چاپ")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'returnButton
        '
        Me.returnButton.BackColor = System.Drawing.Color.Ivory
        Me.returnButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.returnButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.returnButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.returnButton.Image = CType(resources.GetObject("returnButton.Image"), System.Drawing.Image)
        Me.returnButton.Location = New System.Drawing.Point(9, 9)
        Me.returnButton.Name = "returnButton"
        Me.returnButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.returnButton.Size = New System.Drawing.Size(42, 34)
        Me.returnButton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.returnButton, "تاييد")
        Me.returnButton.UseVisualStyleBackColor = False
        Me.returnButton.Visible = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.Color.Ivory
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(175, 9)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(42, 34)
        Me.ExpExcel.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'ExpXML
        '
        Me.ExpXML.BackColor = System.Drawing.Color.Ivory
        Me.ExpXML.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpXML.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpXML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExpXML.Image = CType(resources.GetObject("ExpXML.Image"), System.Drawing.Image)
        Me.ExpXML.Location = New System.Drawing.Point(92, 9)
        Me.ExpXML.Name = "ExpXML"
        Me.ExpXML.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ExpXML.Size = New System.Drawing.Size(42, 34)
        Me.ExpXML.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ExpXML, "ایجاد فایل XML")
        Me.ExpXML.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Tan
        Me.Frame3.Controls.Add(Me.rsQuery)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(390, 19)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(309, 49)
        Me.Frame3.TabIndex = 9
        Me.Frame3.TabStop = False
        '
        'rsQuery
        '
        Me.rsQuery.AddNewItem = Nothing
        Me.rsQuery.AutoSize = False
        Me.rsQuery.BackColor = System.Drawing.Color.Transparent
        Me.rsQuery.BindingSource = Me.rsQuerySource
        Me.rsQuery.CountItem = Me.BindingNavigatorCountItem
        Me.rsQuery.CountItemFormat = "از {0}"
        Me.rsQuery.DeleteItem = Nothing
        Me.rsQuery.Dock = System.Windows.Forms.DockStyle.None
        Me.rsQuery.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.rsQuery.Location = New System.Drawing.Point(7, 9)
        Me.rsQuery.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.rsQuery.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.rsQuery.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.rsQuery.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.rsQuery.Name = "rsQuery"
        Me.rsQuery.PositionItem = Me.BindingNavigatorPositionItem
        Me.rsQuery.Size = New System.Drawing.Size(288, 30)
        Me.rsQuery.TabIndex = 12
        Me.rsQuery.Text = "BindingNavigator1"
        '
        'rsQuerySource
        '
        Me.rsQuerySource.AllowNew = False
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 27)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 30)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Tan
        Me.Frame2.Controls.Add(Me.mergeCheck)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(305, 19)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(79, 49)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        '
        'mergeCheck
        '
        Me.mergeCheck.BackColor = System.Drawing.Color.Transparent
        Me.mergeCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.mergeCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.mergeCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mergeCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mergeCheck.Location = New System.Drawing.Point(6, 19)
        Me.mergeCheck.Name = "mergeCheck"
        Me.mergeCheck.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mergeCheck.Size = New System.Drawing.Size(57, 17)
        Me.mergeCheck.TabIndex = 1
        Me.mergeCheck.Text = "ادغام"
        Me.mergeCheck.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Tan
        Me.Frame1.Controls.Add(Me.ExpExcel)
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.Controls.Add(Me.ExpXML)
        Me.Frame1.Controls.Add(Me.returnButton)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(-4, 19)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(307, 49)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'txtQuery
        '
        Me.txtQuery.AcceptsReturn = True
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuery.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtQuery.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuery.HideSelection = False
        Me.txtQuery.Location = New System.Drawing.Point(8, 376)
        Me.txtQuery.MaxLength = 0
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.ReadOnly = True
        Me.txtQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery.Size = New System.Drawing.Size(633, 35)
        Me.txtQuery.TabIndex = 5
        '
        'txtMessageShow
        '
        Me.txtMessageShow.AcceptsReturn = True
        Me.txtMessageShow.BackColor = System.Drawing.Color.Snow
        Me.txtMessageShow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessageShow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessageShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMessageShow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtMessageShow.Location = New System.Drawing.Point(238, 114)
        Me.txtMessageShow.MaxLength = 0
        Me.txtMessageShow.Name = "txtMessageShow"
        Me.txtMessageShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMessageShow.Size = New System.Drawing.Size(169, 14)
        Me.txtMessageShow.TabIndex = 6
        Me.txtMessageShow.Text = "در حال بازيابي اطلاعات ......"
        Me.txtMessageShow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMessageShow.Visible = False
        '
        'viewGrid
        '
        Me.viewGrid.AllowFiltering = True
        Me.viewGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.viewGrid.Cols = 1
        Me.viewGrid.ColumnInfo = "1,1,0,0,0,90,Columns:0{Width:21;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.viewGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewGrid.ExtendLastCol = True
        Me.viewGrid.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.viewGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.viewGrid.Location = New System.Drawing.Point(0, 0)
        Me.viewGrid.Name = "viewGrid"
        Me.viewGrid.NodeClosedPicture = Nothing
        Me.viewGrid.NodeOpenPicture = Nothing
        Me.viewGrid.OutlineCol = -1
        Me.viewGrid.Rows = 2
        Me.viewGrid.Size = New System.Drawing.Size(696, 260)
        Me.viewGrid.StyleInfo = resources.GetString("viewGrid.StyleInfo")
        Me.viewGrid.TabIndex = 11
        Me.viewGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.viewGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(702, 362)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtMessageShow)
        Me.SplitContainer1.Panel1.Controls.Add(Me.viewGrid)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(696, 342)
        Me.SplitContainer1.SplitterDistance = 260
        Me.SplitContainer1.TabIndex = 12
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Frame2)
        Me.GroupBox2.Controls.Add(Me.Frame1)
        Me.GroupBox2.Controls.Add(Me.Frame3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(696, 78)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        '
        'frmReportviewRaw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 362)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtQuery)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(193, 218)
        Me.MinimizeBox = False
        Me.Name = "frmReportviewRaw"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "reportView"
        Me.Frame3.ResumeLayout(False)
        CType(Me.rsQuery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rsQuery.ResumeLayout(False)
        Me.rsQuery.PerformLayout()
        CType(Me.rsQuerySource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents viewGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents rsQuery As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents rsQuerySource As System.Windows.Forms.BindingSource
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
