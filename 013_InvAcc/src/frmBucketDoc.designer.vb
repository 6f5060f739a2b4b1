<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBucketDoc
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
	Public WithEvents cmdAction As System.Windows.Forms.Button
	Public WithEvents _lblForm_0 As System.Windows.Forms.Label
	Public WithEvents _lblForm_1 As System.Windows.Forms.Label
	Public WithEvents _lblForm_2 As System.Windows.Forms.Label
	Public WithEvents mskDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents mskRDDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Tolerence As System.Windows.Forms.TextBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblForm As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBucketDoc))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdAction = New System.Windows.Forms.Button()
		Me.SSTab1 = New System.Windows.Forms.TabControl()
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me._lblForm_0 = New System.Windows.Forms.Label()
		Me._lblForm_1 = New System.Windows.Forms.Label()
		Me._lblForm_2 = New System.Windows.Forms.Label()
		Me.mskDocDate = New System.Windows.Forms.MaskedTextBox()
		Me.mskRDDate = New System.Windows.Forms.MaskedTextBox()
		Me.Tolerence = New System.Windows.Forms.TextBox()
        Me.lblForm = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        CType(Me.lblForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "رفع مغايرت كلي اسناد انبار"
        Me.ClientSize = New System.Drawing.Size(365, 111)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.MinimizeBox = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmBucketDoc"
        Me.cmdAction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAction.Text = "صدور اسناد"
        Me.cmdAction.Size = New System.Drawing.Size(109, 27)
        Me.cmdAction.Location = New System.Drawing.Point(1, 84)
        Me.cmdAction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdAction.TabIndex = 3
        Me.cmdAction.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAction.CausesValidation = True
        Me.cmdAction.Enabled = True
        Me.cmdAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAction.TabStop = True
        Me.cmdAction.Name = "cmdAction"
        Me.SSTab1.Size = New System.Drawing.Size(365, 84)
        Me.SSTab1.Location = New System.Drawing.Point(0, 0)
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Name = "SSTab1"
        Me._SSTab1_TabPage0.Text = "Tab 0"
        Me._lblForm_0.Text = "تاريخ رسيد / تحويل:"
        Me._lblForm_0.Size = New System.Drawing.Size(104, 20)
        Me._lblForm_0.Location = New System.Drawing.Point(246, 9)
        Me._lblForm_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblForm_0.TabIndex = 5
        Me._lblForm_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblForm_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblForm_0.Enabled = True
        Me._lblForm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblForm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblForm_0.UseMnemonic = True
        Me._lblForm_0.Visible = True
        Me._lblForm_0.AutoSize = False
        Me._lblForm_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblForm_0.Name = "_lblForm_0"
        Me._lblForm_1.Text = "تاريخ حسابداري:"
        Me._lblForm_1.Size = New System.Drawing.Size(104, 20)
        Me._lblForm_1.Location = New System.Drawing.Point(247, 34)
        Me._lblForm_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblForm_1.TabIndex = 6
        Me._lblForm_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblForm_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblForm_1.Enabled = True
        Me._lblForm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblForm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblForm_1.UseMnemonic = True
        Me._lblForm_1.Visible = True
        Me._lblForm_1.AutoSize = False
        Me._lblForm_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblForm_1.Name = "_lblForm_1"
        Me._lblForm_2.Text = "ميزان مغايرت:"
        Me._lblForm_2.Size = New System.Drawing.Size(104, 20)
        Me._lblForm_2.Location = New System.Drawing.Point(247, 58)
        Me._lblForm_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._lblForm_2.TabIndex = 7
        Me._lblForm_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblForm_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblForm_2.Enabled = True
        Me._lblForm_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblForm_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblForm_2.UseMnemonic = True
        Me._lblForm_2.Visible = True
        Me._lblForm_2.AutoSize = False
        Me._lblForm_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblForm_2.Name = "_lblForm_2"
        Me.mskDocDate.AllowPromptAsInput = False
        Me.mskDocDate.Size = New System.Drawing.Size(89, 22)
        Me.mskDocDate.Location = New System.Drawing.Point(148, 31)
        Me.mskDocDate.TabIndex = 1
        Me.mskDocDate.MaxLength = 10
        Me.mskDocDate.Mask = "####/##/##"
        Me.mskDocDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
        Me.mskDocDate.Name = "mskDocDate"
        Me.mskRDDate.AllowPromptAsInput = False
        Me.mskRDDate.Size = New System.Drawing.Size(89, 22)
        Me.mskRDDate.Location = New System.Drawing.Point(151, 5)
        Me.mskRDDate.TabIndex = 0
        Me.mskRDDate.MaxLength = 10
        Me.mskRDDate.Mask = "####/##/##"
        Me.mskRDDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(95)
        Me.mskRDDate.Name = "mskRDDate"
        Me.Tolerence.AutoSize = False
        Me.Tolerence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tolerence.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Tolerence.Size = New System.Drawing.Size(89, 19)
        Me.Tolerence.Location = New System.Drawing.Point(148, 59)
        Me.Tolerence.ReadOnly = True
        Me.Tolerence.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tolerence.TabIndex = 2
        Me.Tolerence.Text = "0"
        Me.Tolerence.AcceptsReturn = True
        Me.Tolerence.BackColor = System.Drawing.SystemColors.Window
        Me.Tolerence.CausesValidation = True
        Me.Tolerence.Enabled = True
        Me.Tolerence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tolerence.HideSelection = True
        Me.Tolerence.MaxLength = 0
        Me.Tolerence.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tolerence.Multiline = False
        Me.Tolerence.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Tolerence.TabStop = True
        Me.Tolerence.Visible = True
        Me.Tolerence.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tolerence.Name = "Tolerence"
        Me.lblForm.SetIndex(_lblForm_2, CType(2, Short))
        Me.lblForm.SetIndex(_lblForm_1, CType(1, Short))
        Me.lblForm.SetIndex(_lblForm_0, CType(0, Short))
        CType(Me.lblForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Controls.Add(cmdAction)
        Me.Controls.Add(SSTab1)
        Me.SSTab1.Controls.Add(_SSTab1_TabPage0)
        Me._SSTab1_TabPage0.Controls.Add(_lblForm_0)
        Me._SSTab1_TabPage0.Controls.Add(_lblForm_1)
        Me._SSTab1_TabPage0.Controls.Add(_lblForm_2)
        Me._SSTab1_TabPage0.Controls.Add(mskDocDate)
        Me._SSTab1_TabPage0.Controls.Add(mskRDDate)
        Me._SSTab1_TabPage0.Controls.Add(Tolerence)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
