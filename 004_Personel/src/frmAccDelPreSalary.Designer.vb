<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccDelPreSalary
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
	Public WithEvents CmdExit As System.Windows.Forms.Button
	Public WithEvents CmdOk As System.Windows.Forms.Button
	Public WithEvents cmdAll As System.Windows.Forms.Button
	Public WithEvents Pcode2 As System.Windows.Forms.TextBox
	Public WithEvents Pcode1 As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccDelPreSalary))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.cmdAll = New System.Windows.Forms.Button()
        Me.Pcode2 = New System.Windows.Forms.TextBox()
        Me.Pcode1 = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fgPreSal = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.fgPreSal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(22, 10)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(78, 33)
        Me.CmdExit.TabIndex = 8
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.Enabled = False
        Me.CmdOk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(118, 10)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOk.Size = New System.Drawing.Size(78, 33)
        Me.CmdOk.TabIndex = 7
        Me.CmdOk.Text = "تاييد حكم"
        Me.CmdOk.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'cmdAll
        '
        Me.cmdAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAll.Enabled = False
        Me.cmdAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAll.Image = CType(resources.GetObject("cmdAll.Image"), System.Drawing.Image)
        Me.cmdAll.Location = New System.Drawing.Point(203, 10)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAll.Size = New System.Drawing.Size(78, 33)
        Me.cmdAll.TabIndex = 6
        Me.cmdAll.Text = "انتخاب همه"
        Me.cmdAll.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdAll.UseVisualStyleBackColor = False
        '
        'Pcode2
        '
        Me.Pcode2.AcceptsReturn = True
        Me.Pcode2.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Pcode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode2.Location = New System.Drawing.Point(232, 13)
        Me.Pcode2.MaxLength = 8
        Me.Pcode2.Name = "Pcode2"
        Me.Pcode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode2.Size = New System.Drawing.Size(60, 21)
        Me.Pcode2.TabIndex = 2
        Me.Pcode2.Text = "99999999"
        '
        'Pcode1
        '
        Me.Pcode1.AcceptsReturn = True
        Me.Pcode1.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Pcode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode1.Location = New System.Drawing.Point(447, 18)
        Me.Pcode1.MaxLength = 8
        Me.Pcode1.Name = "Pcode1"
        Me.Pcode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode1.Size = New System.Drawing.Size(66, 21)
        Me.Pcode1.TabIndex = 1
        Me.Pcode1.Text = "1"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.CmdExit)
        Me.Frame1.Controls.Add(Me.cmdAll)
        Me.Frame1.Controls.Add(Me.CmdOk)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 392)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(601, 49)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Pcode2)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 5)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(593, 44)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(313, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(120, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "تا"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(512, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "از كد پرسنلي"
        '
        'fgPreSal
        '
        Me.fgPreSal.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgPreSal.Cols = 13
        Me.fgPreSal.ColumnInfo = resources.GetString("fgPreSal.ColumnInfo")
        Me.fgPreSal.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgPreSal.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgPreSal.ExtendLastCol = True
        Me.fgPreSal.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgPreSal.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgPreSal.Location = New System.Drawing.Point(12, 63)
        Me.fgPreSal.Name = "fgPreSal"
        Me.fgPreSal.NodeClosedPicture = Nothing
        Me.fgPreSal.NodeOpenPicture = Nothing
        Me.fgPreSal.OutlineCol = -1
        Me.fgPreSal.Rows = 2
        Me.fgPreSal.Size = New System.Drawing.Size(589, 323)
        Me.fgPreSal.StyleInfo = resources.GetString("fgPreSal.StyleInfo")
        Me.fgPreSal.TabIndex = 4
        Me.fgPreSal.TreeColor = System.Drawing.Color.DarkGray
        Me.fgPreSal.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmAccDelPreSalary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 441)
        Me.Controls.Add(Me.fgPreSal)
        Me.Controls.Add(Me.Pcode1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccDelPreSalary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تاييد حكم پرسنلي  "
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.fgPreSal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents fgPreSal As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
