<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToDate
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
	Public WithEvents _ssdoctype_1 As System.Windows.Forms.RadioButton
	Public WithEvents _ssdoctype_0 As System.Windows.Forms.RadioButton
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents ToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents FDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents _Label2_3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _Label2_0 As System.Windows.Forms.Label
	Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdReport As System.Windows.Forms.Button
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
	Public WithEvents _Label2_2 As System.Windows.Forms.Label
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToDate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSFrame2 = New System.Windows.Forms.GroupBox()
        Me._ssdoctype_1 = New System.Windows.Forms.RadioButton()
        Me._ssdoctype_0 = New System.Windows.Forms.RadioButton()
        Me.FinancYear = New System.Windows.Forms.TextBox()
        Me.ToDate = New System.Windows.Forms.MaskedTextBox()
        Me.FDate = New System.Windows.Forms.MaskedTextBox()
        Me._Label2_3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdReport = New System.Windows.Forms.Button()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me._Label2_2 = New System.Windows.Forms.Label()
        Me._Label2_1 = New System.Windows.Forms.Label()
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ssdoctype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.SSFrame2.SuspendLayout()
        Me.SSFrame1.SuspendLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me._ssdoctype_1)
        Me.SSFrame2.Controls.Add(Me._ssdoctype_0)
        Me.SSFrame2.Controls.Add(Me.FinancYear)
        Me.SSFrame2.Controls.Add(Me.ToDate)
        Me.SSFrame2.Controls.Add(Me.FDate)
        Me.SSFrame2.Controls.Add(Me._Label2_3)
        Me.SSFrame2.Controls.Add(Me.Label1)
        Me.SSFrame2.Controls.Add(Me._Label2_0)
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(361, 89)
        Me.SSFrame2.TabIndex = 6
        Me.SSFrame2.TabStop = False
        Me.SSFrame2.Text = "محدوده اسناد"
        '
        '_ssdoctype_1
        '
        Me._ssdoctype_1.BackColor = System.Drawing.SystemColors.Control
        Me._ssdoctype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_1, CType(1, Short))
        Me._ssdoctype_1.Location = New System.Drawing.Point(176, 56)
        Me._ssdoctype_1.Name = "_ssdoctype_1"
        Me._ssdoctype_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_1.Size = New System.Drawing.Size(73, 17)
        Me._ssdoctype_1.TabIndex = 9
        Me._ssdoctype_1.TabStop = True
        Me._ssdoctype_1.Text = "اسناد دائم"
        Me._ssdoctype_1.UseVisualStyleBackColor = False
        '
        '_ssdoctype_0
        '
        Me._ssdoctype_0.BackColor = System.Drawing.SystemColors.Control
        Me._ssdoctype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_0.Checked = True
        Me._ssdoctype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_0, CType(0, Short))
        Me._ssdoctype_0.Location = New System.Drawing.Point(232, 56)
        Me._ssdoctype_0.Name = "_ssdoctype_0"
        Me._ssdoctype_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_0.Size = New System.Drawing.Size(97, 17)
        Me._ssdoctype_0.TabIndex = 8
        Me._ssdoctype_0.TabStop = True
        Me._ssdoctype_0.Text = "همه اسناد"
        Me._ssdoctype_0.UseVisualStyleBackColor = False
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(232, 16)
        Me.FinancYear.MaxLength = 5
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(39, 19)
        Me.FinancYear.TabIndex = 0
        '
        'ToDate
        '
        Me.ToDate.AllowPromptAsInput = False
        Me.ToDate.Location = New System.Drawing.Point(72, 40)
        Me.ToDate.Mask = "####/##/##"
        Me.ToDate.Name = "ToDate"
        Me.ToDate.Size = New System.Drawing.Size(73, 20)
        Me.ToDate.TabIndex = 1
        '
        'FDate
        '
        Me.FDate.AllowPromptAsInput = False
        Me.FDate.Location = New System.Drawing.Point(72, 16)
        Me.FDate.Mask = "####/##/##"
        Me.FDate.Name = "FDate"
        Me.FDate.Size = New System.Drawing.Size(73, 20)
        Me.FDate.TabIndex = 12
        '
        '_Label2_3
        '
        Me._Label2_3.AutoSize = True
        Me._Label2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
        Me._Label2_3.Location = New System.Drawing.Point(160, 40)
        Me._Label2_3.Name = "_Label2_3"
        Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label2_3.Size = New System.Drawing.Size(20, 13)
        Me._Label2_3.TabIndex = 13
        Me._Label2_3.Text = "تا :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(280, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ": سال مالي"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
        Me._Label2_0.Location = New System.Drawing.Point(160, 16)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label2_0.Size = New System.Drawing.Size(50, 17)
        Me._Label2_0.TabIndex = 7
        Me._Label2_0.Text = "تاريخ از :"
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.cmdExit)
        Me.SSFrame1.Controls.Add(Me.cmdReport)
        Me.SSFrame1.Controls.Add(Me.Report1)
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 88)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(361, 46)
        Me.SSFrame1.TabIndex = 2
        Me.SSFrame1.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(40, 10)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(79, 30)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "خروج "
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdReport
        '
        Me.cmdReport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReport.Location = New System.Drawing.Point(232, 10)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReport.Size = New System.Drawing.Size(87, 30)
        Me.cmdReport.TabIndex = 4
        Me.cmdReport.Text = "توليدگزارش"
        Me.cmdReport.UseVisualStyleBackColor = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(165, 11)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 6
        '
        '_Label2_2
        '
        Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
        Me._Label2_2.Location = New System.Drawing.Point(77, 0)
        Me._Label2_2.Name = "_Label2_2"
        Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_2.Size = New System.Drawing.Size(50, 17)
        Me._Label2_2.TabIndex = 11
        Me._Label2_2.Text = " : تا تاريخ  "
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(77, 0)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(50, 17)
        Me._Label2_1.TabIndex = 10
        Me._Label2_1.Text = " : تا تاريخ  "
        '
        'frmToDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(362, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSFrame2)
        Me.Controls.Add(Me.SSFrame1)
        Me.Controls.Add(Me._Label2_2)
        Me.Controls.Add(Me._Label2_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(134, 152)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmToDate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        Me.SSFrame1.ResumeLayout(False)
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
