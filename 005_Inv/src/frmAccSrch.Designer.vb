<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccSrch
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
    Public WithEvents SSPanel1 As System.Windows.Forms.TextBox
    Public WithEvents cmdPrev As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents RecCount As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccSrch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSPanel1 = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.RecCount = New System.Windows.Forms.TextBox()
        Me.DataGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Adodc1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Frame1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adodc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSPanel1
        '
        Me.SSPanel1.AcceptsReturn = True
        Me.SSPanel1.BackColor = System.Drawing.SystemColors.Menu
        Me.SSPanel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SSPanel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SSPanel1.Location = New System.Drawing.Point(8, 0)
        Me.SSPanel1.MaxLength = 0
        Me.SSPanel1.Name = "SSPanel1"
        Me.SSPanel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SSPanel1.Size = New System.Drawing.Size(321, 20)
        Me.SSPanel1.TabIndex = 7
        Me.SSPanel1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPrev)
        Me.Frame1.Controls.Add(Me.cmdNext)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 176)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(337, 49)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'cmdPrev
        '
        Me.cmdPrev.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrev.Location = New System.Drawing.Point(24, 16)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPrev.Size = New System.Drawing.Size(105, 24)
        Me.cmdPrev.TabIndex = 6
        Me.cmdPrev.Text = "سطح قبلي"
        Me.cmdPrev.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(208, 16)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdNext.Size = New System.Drawing.Size(105, 24)
        Me.cmdNext.TabIndex = 5
        Me.cmdNext.Text = "سطح بعدي"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(216, 232)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(89, 25)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "تاييد"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(16, 232)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExit.Size = New System.Drawing.Size(97, 25)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'RecCount
        '
        Me.RecCount.AcceptsReturn = True
        Me.RecCount.BackColor = System.Drawing.SystemColors.Window
        Me.RecCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RecCount.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RecCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RecCount.Location = New System.Drawing.Point(0, 0)
        Me.RecCount.MaxLength = 0
        Me.RecCount.Name = "RecCount"
        Me.RecCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecCount.Size = New System.Drawing.Size(33, 22)
        Me.RecCount.TabIndex = 0
        Me.RecCount.Visible = False
        '
        'DataGrid1
        '
        Me.DataGrid1.AutoGenerateColumns = False
        Me.DataGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.DataGrid1.Cols = 2
        Me.DataGrid1.ColumnInfo = resources.GetString("DataGrid1.ColumnInfo")
        Me.DataGrid1.DataSource = Me.Adodc1
        Me.DataGrid1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.DataGrid1.ExtendLastCol = True
        Me.DataGrid1.FixedCols = 0
        Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.DataGrid1.Location = New System.Drawing.Point(0, 26)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.NodeClosedPicture = Nothing
        Me.DataGrid1.NodeOpenPicture = Nothing
        Me.DataGrid1.OutlineCol = -1
        Me.DataGrid1.Rows = 1
        Me.DataGrid1.Size = New System.Drawing.Size(337, 160)
        Me.DataGrid1.StyleInfo = resources.GetString("DataGrid1.StyleInfo")
        Me.DataGrid1.TabIndex = 9
        Me.DataGrid1.TreeColor = System.Drawing.Color.DarkGray
        Me.DataGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmAccSrch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(337, 263)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.SSPanel1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.RecCount)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(148, 146)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccSrch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتخاب حساب"
        Me.Frame1.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adodc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Adodc1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
