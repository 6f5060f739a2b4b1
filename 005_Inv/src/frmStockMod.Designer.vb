<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStockMod
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents m_save As System.Windows.Forms.Button
	Public WithEvents Step_Renamed As System.Windows.Forms.TextBox
	Public WithEvents ibiFinancYear As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents calcmes As System.Windows.Forms.Label
	Public WithEvents _Line4_0 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents _Line4_1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Line4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockMod))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_save = New System.Windows.Forms.Button()
        Me.Step_Renamed = New System.Windows.Forms.TextBox()
        Me.ibiFinancYear = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.calcmes = New System.Windows.Forms.Label()
        Me._Line4_0 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line3 = New System.Windows.Forms.Label()
        Me._Line4_1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Line4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Inv = New System.Windows.Forms.ComboBox()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(40, 112)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(65, 32)
        Me.m_exit.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_save
        '
        Me.m_save.BackColor = System.Drawing.SystemColors.Control
        Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
        Me.m_save.Location = New System.Drawing.Point(223, 112)
        Me.m_save.Name = "m_save"
        Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_save.Size = New System.Drawing.Size(65, 32)
        Me.m_save.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.m_save, "محاسبه")
        Me.m_save.UseVisualStyleBackColor = False
        '
        'Step_Renamed
        '
        Me.Step_Renamed.AcceptsReturn = True
        Me.Step_Renamed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Step_Renamed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Step_Renamed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Step_Renamed.Enabled = False
        Me.Step_Renamed.ForeColor = System.Drawing.Color.Blue
        Me.Step_Renamed.Location = New System.Drawing.Point(120, 144)
        Me.Step_Renamed.MaxLength = 0
        Me.Step_Renamed.Name = "Step_Renamed"
        Me.Step_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Step_Renamed.Size = New System.Drawing.Size(89, 13)
        Me.Step_Renamed.TabIndex = 0
        Me.Step_Renamed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ibiFinancYear
        '
        Me.ibiFinancYear.BackColor = System.Drawing.SystemColors.Control
        Me.ibiFinancYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.ibiFinancYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ibiFinancYear.Location = New System.Drawing.Point(160, 16)
        Me.ibiFinancYear.Name = "ibiFinancYear"
        Me.ibiFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ibiFinancYear.Size = New System.Drawing.Size(81, 17)
        Me.ibiFinancYear.TabIndex = 8
        Me.ibiFinancYear.Text = " "
        Me.ibiFinancYear.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(256, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(49, 25)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "سال:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(256, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(49, 25)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "انبار :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'calcmes
        '
        Me.calcmes.BackColor = System.Drawing.SystemColors.Control
        Me.calcmes.Cursor = System.Windows.Forms.Cursors.Default
        Me.calcmes.ForeColor = System.Drawing.Color.Red
        Me.calcmes.Location = New System.Drawing.Point(80, 80)
        Me.calcmes.Name = "calcmes"
        Me.calcmes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.calcmes.Size = New System.Drawing.Size(161, 17)
        Me.calcmes.TabIndex = 4
        Me.calcmes.Text = "اصلاح موجودي لحظه اي"
        Me.calcmes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Line4_0
        '
        Me._Line4_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.SetIndex(Me._Line4_0, CType(0, Short))
        Me._Line4_0.Location = New System.Drawing.Point(320, 8)
        Me._Line4_0.Name = "_Line4_0"
        Me._Line4_0.Size = New System.Drawing.Size(1, 144)
        Me._Line4_0.TabIndex = 9
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(8, 104)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(312, 1)
        Me.Line1.TabIndex = 10
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(8, 8)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(312, 1)
        Me.Line2.TabIndex = 11
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(8, 152)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(312, 1)
        Me.Line3.TabIndex = 12
        '
        '_Line4_1
        '
        Me._Line4_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.SetIndex(Me._Line4_1, CType(1, Short))
        Me._Line4_1.Location = New System.Drawing.Point(8, 8)
        Me._Line4_1.Name = "_Line4_1"
        Me._Line4_1.Size = New System.Drawing.Size(1, 144)
        Me._Line4_1.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(73, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Visible = False
        '
        'Line4
        '
        '
        'Inv
        '
        Me.Inv.DisplayMember = "InvName"
        Me.Inv.FormattingEnabled = True
        Me.Inv.Location = New System.Drawing.Point(40, 45)
        Me.Inv.Name = "Inv"
        Me.Inv.Size = New System.Drawing.Size(210, 21)
        Me.Inv.TabIndex = 14
        Me.Inv.ValueMember = "InvCode"
        '
        'frmStockMod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(325, 170)
        Me.Controls.Add(Me.Inv)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.m_save)
        Me.Controls.Add(Me.Step_Renamed)
        Me.Controls.Add(Me.ibiFinancYear)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.calcmes)
        Me.Controls.Add(Me._Line4_0)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me._Line4_1)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 130)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStockMod"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Inv As ComboBox
#End Region
End Class
