<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRDTypeGoodSumRls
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
    Private ADOBind_Inventory As Microsoft.VisualBasic.Compatibility.VB6.MBindingCollection
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdPrintSetup As System.Windows.Forms.Button
    Public WithEvents cmdReport As System.Windows.Forms.Button
    Public WithEvents ProdCode1 As System.Windows.Forms.TextBox
    Public WithEvents mseEDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents mseFDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRDTypeGoodSumRls))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ProdCode1 = New System.Windows.Forms.TextBox
        Me.Report1 = New AxCrystal.AxCrystalReport
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdPrintSetup = New System.Windows.Forms.Button
        Me.cmdReport = New System.Windows.Forms.Button
        Me.mseEDate = New System.Windows.Forms.MaskedTextBox
        Me.mseFDate = New System.Windows.Forms.MaskedTextBox
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DataCombo1 = New System.Windows.Forms.ComboBox
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProdCode1
        '
        Me.ProdCode1.AcceptsReturn = True
        Me.ProdCode1.BackColor = System.Drawing.SystemColors.Window
        Me.ProdCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProdCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProdCode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProdCode1.Location = New System.Drawing.Point(264, 88)
        Me.ProdCode1.MaxLength = 20
        Me.ProdCode1.Name = "ProdCode1"
        Me.ProdCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProdCode1.Size = New System.Drawing.Size(105, 19)
        Me.ProdCode1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ProdCode1, "براي تعريف محدوده كد كالا از ? و * استفاده كنيد")
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(32, 8)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 0
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(40, 128)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExit.Size = New System.Drawing.Size(81, 25)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "خروح"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdPrintSetup
        '
        Me.cmdPrintSetup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrintSetup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPrintSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrintSetup.Location = New System.Drawing.Point(176, 128)
        Me.cmdPrintSetup.Name = "cmdPrintSetup"
        Me.cmdPrintSetup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPrintSetup.Size = New System.Drawing.Size(89, 25)
        Me.cmdPrintSetup.TabIndex = 6
        Me.cmdPrintSetup.TabStop = False
        Me.cmdPrintSetup.Text = "تنظيم چاپگر"
        Me.cmdPrintSetup.UseVisualStyleBackColor = False
        '
        'cmdReport
        '
        Me.cmdReport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReport.Location = New System.Drawing.Point(320, 128)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdReport.Size = New System.Drawing.Size(81, 25)
        Me.cmdReport.TabIndex = 5
        Me.cmdReport.Text = "گزارش"
        Me.cmdReport.UseVisualStyleBackColor = False
        '
        'mseEDate
        '
        Me.mseEDate.AllowPromptAsInput = False
        Me.mseEDate.Location = New System.Drawing.Point(104, 56)
        Me.mseEDate.Mask = "####/##/##"
        Me.mseEDate.Name = "mseEDate"
        Me.mseEDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseEDate.Size = New System.Drawing.Size(81, 20)
        Me.mseEDate.TabIndex = 2
        Me.mseEDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mseFDate
        '
        Me.mseFDate.AllowPromptAsInput = False
        Me.mseFDate.Location = New System.Drawing.Point(296, 56)
        Me.mseFDate.Mask = "####/##/##"
        Me.mseFDate.Name = "mseFDate"
        Me.mseFDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseFDate.Size = New System.Drawing.Size(81, 20)
        Me.mseFDate.TabIndex = 1
        Me.mseFDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 112)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(440, 1)
        Me.Line1.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(388, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(43, 14)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "از تاريخ :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(389, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "انبار :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(376, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = ": كد كالا"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(205, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(42, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "تا تاريخ :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DataCombo1
        '
        Me.DataCombo1.DisplayMember = "InvName"
        Me.DataCombo1.FormattingEnabled = True
        Me.DataCombo1.Location = New System.Drawing.Point(194, 14)
        Me.DataCombo1.Name = "DataCombo1"
        Me.DataCombo1.Size = New System.Drawing.Size(189, 22)
        Me.DataCombo1.TabIndex = 11
        Me.DataCombo1.ValueMember = "InvCode"
        '
        'frmRDTypeGoodSumRls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(429, 163)
        Me.Controls.Add(Me.DataCombo1)
        Me.Controls.Add(Me.Report1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPrintSetup)
        Me.Controls.Add(Me.cmdReport)
        Me.Controls.Add(Me.ProdCode1)
        Me.Controls.Add(Me.mseEDate)
        Me.Controls.Add(Me.mseFDate)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRDTypeGoodSumRls"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "گزارش گردش كالا در انبار"
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataCombo1 As System.Windows.Forms.ComboBox
#End Region 
End Class
