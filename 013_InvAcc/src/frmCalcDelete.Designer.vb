<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCalcDelete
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
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents cmdDeleteDoc As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcDelete))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDeleteDoc = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.flxGood = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.flxGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDeleteDoc
        '
        Me.cmdDeleteDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteDoc.Enabled = False
        Me.cmdDeleteDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteDoc.Image = CType(resources.GetObject("cmdDeleteDoc.Image"), System.Drawing.Image)
        Me.cmdDeleteDoc.Location = New System.Drawing.Point(898, 483)
        Me.cmdDeleteDoc.Name = "cmdDeleteDoc"
        Me.cmdDeleteDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDeleteDoc.Size = New System.Drawing.Size(49, 33)
        Me.cmdDeleteDoc.TabIndex = 3
        Me.cmdDeleteDoc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdDeleteDoc, "حذف سند")
        Me.cmdDeleteDoc.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.CausesValidation = False
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(12, 483)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(49, 33)
        Me.Command1.TabIndex = 2
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Command1, "خروج")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.CausesValidation = False
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(833, 483)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDelete.Size = New System.Drawing.Size(49, 33)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "برگشت محاسبات")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(835, 5)
        Me.txtFinancYear.MaxLength = 4
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.ReadOnly = True
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancYear.Size = New System.Drawing.Size(80, 21)
        Me.txtFinancYear.TabIndex = 4
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(924, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "سال مالي :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'flxGood
        '
        Me.flxGood.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxGood.Cols = 12
        Me.flxGood.ColumnInfo = resources.GetString("flxGood.ColumnInfo")
        Me.flxGood.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxGood.ExtendLastCol = True
        Me.flxGood.FixedCols = 0
        Me.flxGood.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxGood.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxGood.Location = New System.Drawing.Point(12, 32)
        Me.flxGood.Name = "flxGood"
        Me.flxGood.NodeClosedPicture = Nothing
        Me.flxGood.NodeOpenPicture = Nothing
        Me.flxGood.OutlineCol = -1
        Me.flxGood.RowHeightMax = 30
        Me.flxGood.RowHeightMin = 25
        Me.flxGood.Rows = 2
        Me.flxGood.Size = New System.Drawing.Size(967, 442)
        Me.flxGood.StyleInfo = resources.GetString("flxGood.StyleInfo")
        Me.flxGood.TabIndex = 6
        Me.flxGood.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGood.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        For ImgNo As Integer = 1 To 3 - Me.ImageList1.Images.Count : Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "GreenFlag.gif")
        Me.ImageList1.Images.SetKeyName(1, "RedFlag.gif")
        Me.ImageList1.Images.SetKeyName(2, "Lock.gif")
        '
        'frmCalcDelete
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 522)
        Me.Controls.Add(Me.flxGood)
        Me.Controls.Add(Me.txtFinancYear)
        Me.Controls.Add(Me.cmdDeleteDoc)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(203, 163)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalcDelete"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "برگشت محاسبات قيمت گذاري خروجي"
        CType(Me.flxGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents flxGood As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region 
End Class
