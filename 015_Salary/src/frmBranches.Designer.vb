<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBranches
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
    Public WithEvents cmdIns As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdMod As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdRep As System.Windows.Forms.Button
    Public WithEvents RecCount As System.Windows.Forms.TextBox
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBranches))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdMod = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdRep = New System.Windows.Forms.Button()
        Me.RecCount = New System.Windows.Forms.TextBox()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.BranchGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.DtcBranchSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtcDetailAccIdentSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BranchGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtcBranchSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtcDetailAccIdentSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
        Me.cmdIns.Location = New System.Drawing.Point(271, 165)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(92, 33)
        Me.cmdIns.TabIndex = 6
        Me.cmdIns.Text = "درج قلم"
        Me.cmdIns.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(94, 165)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(87, 33)
        Me.cmdDel.TabIndex = 5
        Me.cmdDel.Text = "حذف قلم"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdMod
        '
        Me.cmdMod.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdMod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMod.Image = CType(resources.GetObject("cmdMod.Image"), System.Drawing.Image)
        Me.cmdMod.Location = New System.Drawing.Point(182, 165)
        Me.cmdMod.Name = "cmdMod"
        Me.cmdMod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMod.Size = New System.Drawing.Size(88, 33)
        Me.cmdMod.TabIndex = 4
        Me.cmdMod.Text = "اصلاح قلم"
        Me.cmdMod.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdMod.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(3, 165)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(89, 33)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "خروج "
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdRep
        '
        Me.cmdRep.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRep.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRep.Location = New System.Drawing.Point(289, 100)
        Me.cmdRep.Name = "cmdRep"
        Me.cmdRep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRep.Size = New System.Drawing.Size(77, 33)
        Me.cmdRep.TabIndex = 2
        Me.cmdRep.Text = "گزارش"
        Me.cmdRep.UseVisualStyleBackColor = False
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
        Me.Report1.Location = New System.Drawing.Point(0, 0)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 9
        '
        'BranchGrid
        '
        Me.BranchGrid.AutoGenerateColumns = False
        Me.BranchGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.BranchGrid.Cols = 3
        Me.BranchGrid.ColumnInfo = "3,0,0,0,0,90,Columns:0{Width:60;Name:""DetailAccCode"";Caption:""کدتفصیل"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:213;Name:""BranchDesc"";Caption:""نام شعبه"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:" &
        """BranchCode"";Caption:""کدشعبه"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.BranchGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.BranchGrid.ExtendLastCol = True
        Me.BranchGrid.FixedCols = 0
        Me.BranchGrid.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BranchGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.BranchGrid.Location = New System.Drawing.Point(3, 0)
        Me.BranchGrid.Name = "BranchGrid"
        Me.BranchGrid.NodeClosedPicture = Nothing
        Me.BranchGrid.NodeOpenPicture = Nothing
        Me.BranchGrid.OutlineCol = -1
        Me.BranchGrid.Rows = 1
        Me.BranchGrid.Size = New System.Drawing.Size(363, 159)
        Me.BranchGrid.StyleInfo = resources.GetString("BranchGrid.StyleInfo")
        Me.BranchGrid.TabIndex = 10
        Me.BranchGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.BranchGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmBranches
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(369, 201)
        Me.ControlBox = False
        Me.Controls.Add(Me.BranchGrid)
        Me.Controls.Add(Me.cmdIns)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdMod)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdRep)
        Me.Controls.Add(Me.RecCount)
        Me.Controls.Add(Me.Report1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(119, 195)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBranches"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "شناسايي شعب "
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BranchGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtcBranchSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtcDetailAccIdentSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents BranchGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents DtcBranchSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtcDetailAccIdentSource As System.Windows.Forms.BindingSource
End Class
