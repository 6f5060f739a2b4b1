<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogicalStock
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
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents LikeGoodCode As System.Windows.Forms.TextBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents TillDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogicalStock))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.LikeGoodCode = New System.Windows.Forms.TextBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.TillDate = New System.Windows.Forms.MaskedTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.fgLogicalStock = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        CType(Me.fgLogicalStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(232, 32)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(129, 21)
        Me.Command1.TabIndex = 6
        Me.Command1.Text = "بازيابي اطلاعات"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'LikeGoodCode
        '
        Me.LikeGoodCode.AcceptsReturn = True
        Me.LikeGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.LikeGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LikeGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LikeGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LikeGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LikeGoodCode.Location = New System.Drawing.Point(384, 8)
        Me.LikeGoodCode.MaxLength = 0
        Me.LikeGoodCode.Name = "LikeGoodCode"
        Me.LikeGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LikeGoodCode.Size = New System.Drawing.Size(121, 21)
        Me.LikeGoodCode.TabIndex = 0
        Me.LikeGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Check1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Check1.Location = New System.Drawing.Point(64, 8)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(305, 17)
        Me.Check1.TabIndex = 2
        Me.Check1.Text = "فقط مشاهده كالاهايي كه دو موجوديشان متفاوت است"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'TillDate
        '
        Me.TillDate.AllowPromptAsInput = False
        Me.TillDate.Location = New System.Drawing.Point(432, 32)
        Me.TillDate.Mask = "####/##/##"
        Me.TillDate.Name = "TillDate"
        Me.TillDate.Size = New System.Drawing.Size(73, 20)
        Me.TillDate.TabIndex = 1
        Me.TillDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(512, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "تا تاريخ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(511, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "كد كالا :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fgLogicalStock
        '
        Me.fgLogicalStock.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.fgLogicalStock.Cols = 7
        Me.fgLogicalStock.ColumnInfo = resources.GetString("fgLogicalStock.ColumnInfo")
        Me.fgLogicalStock.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgLogicalStock.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgLogicalStock.ExtendLastCol = True
        Me.fgLogicalStock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fgLogicalStock.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgLogicalStock.Location = New System.Drawing.Point(16, 73)
        Me.fgLogicalStock.Name = "fgLogicalStock"
        Me.fgLogicalStock.NodeClosedPicture = Nothing
        Me.fgLogicalStock.NodeOpenPicture = Nothing
        Me.fgLogicalStock.OutlineCol = -1
        Me.fgLogicalStock.Rows = 2
        Me.fgLogicalStock.Size = New System.Drawing.Size(625, 144)
        Me.fgLogicalStock.StyleInfo = resources.GetString("fgLogicalStock.StyleInfo")
        Me.fgLogicalStock.TabIndex = 7
        Me.fgLogicalStock.TreeColor = System.Drawing.Color.DarkGray
        Me.fgLogicalStock.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmLogicalStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(653, 232)
        Me.Controls.Add(Me.fgLogicalStock)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.LikeGoodCode)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.TillDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogicalStock"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "موجودي منطقي"
        CType(Me.fgLogicalStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents fgLogicalStock As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
