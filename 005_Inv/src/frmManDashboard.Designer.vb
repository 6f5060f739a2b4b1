<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManDashboard
    Inherits DevExpress.XtraEditors.XtraForm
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
	Public WithEvents cmdIns As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdRetMain As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdRep As System.Windows.Forms.Button
	Public WithEvents RecCount As System.Windows.Forms.TextBox
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManDashboard))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdRetMain = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdRep = New System.Windows.Forms.Button()
        Me.RecCount = New System.Windows.Forms.TextBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.grdManDashboards = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdManDashboards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
        Me.cmdIns.Location = New System.Drawing.Point(647, 8)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(105, 33)
        Me.cmdIns.TabIndex = 6
        Me.cmdIns.Text = "ذخیره ردیف"
        Me.cmdIns.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdIns, "قبل از ذخیره ردیف مورد نظر انتخاب گردد")
        Me.cmdIns.UseVisualStyleBackColor = True
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(548, 8)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(93, 33)
        Me.cmdDel.TabIndex = 5
        Me.cmdDel.Text = "حذف ردیف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdDel, "قبل از ذخیره ردیف مورد نظر انتخاب گردد")
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdRetMain
        '
        Me.cmdRetMain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetMain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRetMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRetMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetMain.Image = CType(resources.GetObject("cmdRetMain.Image"), System.Drawing.Image)
        Me.cmdRetMain.Location = New System.Drawing.Point(337, 8)
        Me.cmdRetMain.Name = "cmdRetMain"
        Me.cmdRetMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetMain.Size = New System.Drawing.Size(115, 33)
        Me.cmdRetMain.TabIndex = 4
        Me.cmdRetMain.Text = "بارگذاری مجدد"
        Me.cmdRetMain.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdRetMain, "بارگذاری مجدد داشبوردها در فرم اصلی")
        Me.cmdRetMain.UseVisualStyleBackColor = True
        Me.cmdRetMain.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(12, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(89, 33)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "خروج "
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdRep
        '
        Me.cmdRep.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRep.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRep.Location = New System.Drawing.Point(109, 8)
        Me.cmdRep.Name = "cmdRep"
        Me.cmdRep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRep.Size = New System.Drawing.Size(77, 33)
        Me.cmdRep.TabIndex = 2
        Me.cmdRep.Text = "گزارش"
        Me.cmdRep.UseVisualStyleBackColor = True
        Me.cmdRep.Visible = False
        '
        'RecCount
        '
        Me.RecCount.AcceptsReturn = True
        Me.RecCount.BackColor = System.Drawing.SystemColors.Window
        Me.RecCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RecCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RecCount.Location = New System.Drawing.Point(48, 208)
        Me.RecCount.MaxLength = 0
        Me.RecCount.Name = "RecCount"
        Me.RecCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecCount.Size = New System.Drawing.Size(33, 21)
        Me.RecCount.TabIndex = 0
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(158, 8)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 9
        '
        'grdManDashboards
        '
        Me.grdManDashboards.AutoClipboard = True
        Me.grdManDashboards.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.grdManDashboards.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.grdManDashboards.Cols = 7
        Me.grdManDashboards.ColumnInfo = resources.GetString("grdManDashboards.ColumnInfo")
        Me.grdManDashboards.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdManDashboards.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.grdManDashboards.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.grdManDashboards.ExtendLastCol = True
        Me.grdManDashboards.FixedCols = 0
        Me.grdManDashboards.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.grdManDashboards.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.grdManDashboards.Location = New System.Drawing.Point(0, 0)
        Me.grdManDashboards.Name = "grdManDashboards"
        Me.grdManDashboards.NodeClosedPicture = Nothing
        Me.grdManDashboards.NodeOpenPicture = Nothing
        Me.grdManDashboards.OutlineCol = -1
        Me.grdManDashboards.Rows = 1
        Me.grdManDashboards.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.grdManDashboards.Size = New System.Drawing.Size(764, 148)
        Me.grdManDashboards.StyleInfo = resources.GetString("grdManDashboards.StyleInfo")
        Me.grdManDashboards.TabIndex = 10
        Me.grdManDashboards.TextStyleFixed = C1.Win.C1FlexGrid.Classic.TextStyleSettings.flexTextRaisedLight
        Me.grdManDashboards.TreeColor = System.Drawing.Color.DarkGray
        Me.grdManDashboards.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdManDashboards)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdIns)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdDel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdRetMain)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Report1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdRep)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(764, 201)
        Me.SplitContainer1.SplitterDistance = 148
        Me.SplitContainer1.TabIndex = 11
        '
        'frmManDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(764, 201)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.RecCount)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(119, 195)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManDashboard"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "داشبوردها"
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdManDashboards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents grdManDashboards As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
#End Region
End Class
