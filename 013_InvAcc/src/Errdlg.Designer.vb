<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Errdlg
    Inherits System.Windows.Forms.Form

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
    Public WithEvents MoreData As System.Windows.Forms.Button
    Public WithEvents cmdError As System.Windows.Forms.Button
    Public WithEvents Details As System.Windows.Forms.Button
    Public WithEvents cmdClearErrLog As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Errdlg))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstErrors = New System.Windows.Forms.ListBox()
        Me.MoreData = New System.Windows.Forms.Button()
        Me.cmdError = New System.Windows.Forms.Button()
        Me.Details = New System.Windows.Forms.Button()
        Me.cmdClearErrLog = New System.Windows.Forms.Button()
        Me.Errgrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ErrScroll = New System.Windows.Forms.HScrollBar()
        CType(Me.Errgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.SystemColors.Window
        Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErrors.Dock = System.Windows.Forms.DockStyle.Top
        Me.lstErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lstErrors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstErrors.HorizontalScrollbar = True
        Me.lstErrors.Items.AddRange(New Object() {"lstErrors"})
        Me.lstErrors.Location = New System.Drawing.Point(0, 0)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.ScrollAlwaysVisible = True
        Me.lstErrors.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstErrors.Size = New System.Drawing.Size(592, 121)
        Me.lstErrors.TabIndex = 6
        '
        'MoreData
        '
        Me.MoreData.BackColor = System.Drawing.SystemColors.Control
        Me.MoreData.Cursor = System.Windows.Forms.Cursors.Default
        Me.MoreData.Enabled = False
        Me.MoreData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MoreData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MoreData.Location = New System.Drawing.Point(180, 164)
        Me.MoreData.Name = "MoreData"
        Me.MoreData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MoreData.Size = New System.Drawing.Size(73, 24)
        Me.MoreData.TabIndex = 3
        Me.MoreData.Text = "اطلاعات"
        Me.MoreData.UseVisualStyleBackColor = False
        '
        'cmdError
        '
        Me.cmdError.BackColor = System.Drawing.SystemColors.Control
        Me.cmdError.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdError.Location = New System.Drawing.Point(507, 164)
        Me.cmdError.Name = "cmdError"
        Me.cmdError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdError.Size = New System.Drawing.Size(73, 24)
        Me.cmdError.TabIndex = 2
        Me.cmdError.Text = "خروج"
        Me.cmdError.UseVisualStyleBackColor = False
        '
        'Details
        '
        Me.Details.BackColor = System.Drawing.SystemColors.Control
        Me.Details.Cursor = System.Windows.Forms.Cursors.Default
        Me.Details.Enabled = False
        Me.Details.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Details.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Details.Location = New System.Drawing.Point(24, 164)
        Me.Details.Name = "Details"
        Me.Details.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Details.Size = New System.Drawing.Size(65, 24)
        Me.Details.TabIndex = 1
        Me.Details.Text = "جزئيات"
        Me.Details.UseVisualStyleBackColor = False
        '
        'cmdClearErrLog
        '
        Me.cmdClearErrLog.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearErrLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClearErrLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdClearErrLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClearErrLog.Location = New System.Drawing.Point(357, 164)
        Me.cmdClearErrLog.Name = "cmdClearErrLog"
        Me.cmdClearErrLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClearErrLog.Size = New System.Drawing.Size(73, 24)
        Me.cmdClearErrLog.TabIndex = 0
        Me.cmdClearErrLog.Text = "خالي"
        Me.cmdClearErrLog.UseVisualStyleBackColor = False
        '
        'Errgrid
        '
        Me.Errgrid.AutoResize = True
        Me.Errgrid.Cols = 5
        Me.Errgrid.ColumnInfo = resources.GetString("Errgrid.ColumnInfo")
        Me.Errgrid.FixedCols = 0
        Me.Errgrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Errgrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Errgrid.Location = New System.Drawing.Point(0, 185)
        Me.Errgrid.Name = "Errgrid"
        Me.Errgrid.NodeClosedPicture = Nothing
        Me.Errgrid.NodeOpenPicture = Nothing
        Me.Errgrid.OutlineCol = -1
        Me.Errgrid.Size = New System.Drawing.Size(593, 108)
        Me.Errgrid.StyleInfo = resources.GetString("Errgrid.StyleInfo")
        Me.Errgrid.TabIndex = 7
        Me.Errgrid.TreeColor = System.Drawing.Color.DarkGray
        '
        'ErrScroll
        '
        Me.ErrScroll.Location = New System.Drawing.Point(0, 137)
        Me.ErrScroll.Name = "ErrScroll"
        Me.ErrScroll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ErrScroll.Size = New System.Drawing.Size(593, 18)
        Me.ErrScroll.TabIndex = 8
        Me.ErrScroll.Visible = False
        '
        'Errdlg
        '
        Me.AcceptButton = Me.cmdError
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(592, 293)
        Me.Controls.Add(Me.ErrScroll)
        Me.Controls.Add(Me.Errgrid)
        Me.Controls.Add(Me.lstErrors)
        Me.Controls.Add(Me.MoreData)
        Me.Controls.Add(Me.cmdError)
        Me.Controls.Add(Me.Details)
        Me.Controls.Add(Me.cmdClearErrLog)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(312, 111)
        Me.Name = "Errdlg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "پيامهاي خطاي سيستم "
        CType(Me.Errgrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Errgrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents ErrScroll As System.Windows.Forms.HScrollBar
    Public Shared WithEvents lstErrors As ListBox
End Class
