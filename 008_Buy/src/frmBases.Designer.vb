<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBases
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
	Public WithEvents RecCount As System.Windows.Forms.TextBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdMod As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdIns As System.Windows.Forms.Button
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
    Friend WithEvents BaseGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents dtcBaseSource As System.Windows.Forms.BindingSource
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBases))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RecCount = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdMod = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.BaseGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.dtcBaseSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtcBaseSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RecCount
        '
        Me.RecCount.AcceptsReturn = True
        Me.RecCount.BackColor = System.Drawing.SystemColors.Window
        Me.RecCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RecCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RecCount.Location = New System.Drawing.Point(96, 208)
        Me.RecCount.MaxLength = 0
        Me.RecCount.Name = "RecCount"
        Me.RecCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecCount.Size = New System.Drawing.Size(33, 22)
        Me.RecCount.TabIndex = 4
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(0, 168)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(89, 33)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "خروج "
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdMod
        '
        Me.cmdMod.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdMod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMod.Location = New System.Drawing.Point(176, 168)
        Me.cmdMod.Name = "cmdMod"
        Me.cmdMod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMod.Size = New System.Drawing.Size(89, 33)
        Me.cmdMod.TabIndex = 1
        Me.cmdMod.Text = "اصلاح قلم"
        Me.cmdMod.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Location = New System.Drawing.Point(88, 168)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(89, 33)
        Me.cmdDel.TabIndex = 2
        Me.cmdDel.Text = "حذف قلم"
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Location = New System.Drawing.Point(264, 168)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(89, 33)
        Me.cmdIns.TabIndex = 0
        Me.cmdIns.Text = "درج قلم"
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(0, 104)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 7
        '
        'BaseGrid
        '
        Me.BaseGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.BaseGrid.Cols = 2
        Me.BaseGrid.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:116;Name:""BaseDesc"";Caption:""شرح"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:195;Name:""BaseCode"";Caption:""کد"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.BaseGrid.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.BaseGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.BaseGrid.ExtendLastCol = True
        Me.BaseGrid.FixedCols = 0
        Me.BaseGrid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.BaseGrid.Location = New System.Drawing.Point(8, 15)
        Me.BaseGrid.Name = "BaseGrid"
        Me.BaseGrid.NodeClosedPicture = Nothing
        Me.BaseGrid.NodeOpenPicture = Nothing
        Me.BaseGrid.OutlineCol = -1
        Me.BaseGrid.Size = New System.Drawing.Size(334, 147)
        Me.BaseGrid.StyleInfo = resources.GetString("BaseGrid.StyleInfo")
        Me.BaseGrid.TabIndex = 8
        Me.BaseGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.BaseGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmBases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(354, 205)
        Me.Controls.Add(Me.BaseGrid)
        Me.Controls.Add(Me.RecCount)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdMod)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdIns)
        Me.Controls.Add(Me.Report1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(137, 130)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBases"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = " "
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtcBaseSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
