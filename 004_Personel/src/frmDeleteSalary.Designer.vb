<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteSalary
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
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Pcode2 As System.Windows.Forms.TextBox
	Public WithEvents pcode1 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeleteSalary))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Pcode2 = New System.Windows.Forms.TextBox()
        Me.pcode1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fgPreSal = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.fgPreSal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(23, 367)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(66, 36)
        Me.CmdExit.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.CmdExit, "خروج")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(95, 7)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOk.Size = New System.Drawing.Size(66, 36)
        Me.CmdOk.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.CmdOk, "حذف احكام انتخاب شده")
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ChkAll)
        Me.Frame1.Controls.Add(Me.CmdOk)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 360)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(601, 49)
        Me.Frame1.TabIndex = 26
        Me.Frame1.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Pcode2)
        Me.Frame2.Controls.Add(Me.pcode1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(593, 62)
        Me.Frame2.TabIndex = 21
        Me.Frame2.TabStop = False
        '
        'Pcode2
        '
        Me.Pcode2.AcceptsReturn = True
        Me.Pcode2.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Pcode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode2.Location = New System.Drawing.Point(360, 21)
        Me.Pcode2.MaxLength = 8
        Me.Pcode2.Name = "Pcode2"
        Me.Pcode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Pcode2.Size = New System.Drawing.Size(61, 21)
        Me.Pcode2.TabIndex = 2
        Me.Pcode2.Text = "99999999"
        Me.Pcode2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcode1
        '
        Me.pcode1.AcceptsReturn = True
        Me.pcode1.BackColor = System.Drawing.SystemColors.Window
        Me.pcode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pcode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pcode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pcode1.Location = New System.Drawing.Point(448, 21)
        Me.pcode1.MaxLength = 8
        Me.pcode1.Name = "pcode1"
        Me.pcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pcode1.Size = New System.Drawing.Size(61, 21)
        Me.pcode1.TabIndex = 1
        Me.pcode1.Text = "1"
        Me.pcode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(429, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "تا"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(521, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "از كد پرسنلي"
        '
        'fgPreSal
        '
        Me.fgPreSal.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedShadow
        Me.fgPreSal.Cols = 13
        Me.fgPreSal.ColumnInfo = resources.GetString("fgPreSal.ColumnInfo")
        Me.fgPreSal.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgPreSal.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgPreSal.ExtendLastCol = True
        Me.fgPreSal.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgPreSal.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgPreSal.Location = New System.Drawing.Point(7, 76)
        Me.fgPreSal.Name = "fgPreSal"
        Me.fgPreSal.NodeClosedPicture = Nothing
        Me.fgPreSal.NodeOpenPicture = Nothing
        Me.fgPreSal.OutlineCol = -1
        Me.fgPreSal.Rows = 2
        Me.fgPreSal.Size = New System.Drawing.Size(589, 278)
        Me.fgPreSal.StyleInfo = resources.GetString("fgPreSal.StyleInfo")
        Me.fgPreSal.TabIndex = 24
        Me.fgPreSal.TreeColor = System.Drawing.Color.DarkGray
        Me.fgPreSal.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkAll.Location = New System.Drawing.Point(499, 18)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAll.Size = New System.Drawing.Size(79, 17)
        Me.ChkAll.TabIndex = 28
        Me.ChkAll.Text = "انتخاب همه"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'frmDeleteSalary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 414)
        Me.Controls.Add(Me.fgPreSal)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeleteSalary"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "حذف احكام حقوقي اضافي"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.fgPreSal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fgPreSal As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
#End Region
End Class
