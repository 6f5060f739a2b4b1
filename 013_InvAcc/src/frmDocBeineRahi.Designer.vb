<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocBeineRahi
	Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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
    Private ADOBind_adcInv As Microsoft.VisualBasic.Compatibility.VB6.MBindingCollection ' ADO components.  Location may move!
	Public WithEvents exitbutton As System.Windows.Forms.Button
	Public WithEvents txtFinancyear As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents okbutton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocBeineRahi))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.exitbutton = New System.Windows.Forms.Button
		Me.okbutton = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.mseToDate = New System.Windows.Forms.MaskedTextBox
		Me.SkinlblToDate = New System.Windows.Forms.Label
		Me.txtFinancyear = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.CmbSource = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.chkComboDlvDest = New DevExpress.XtraEditors.CheckedComboBoxEdit
		Me.chkComboRecDest = New DevExpress.XtraEditors.CheckedComboBoxEdit
		Me.chkRD = New System.Windows.Forms.CheckBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		CType(Me.chkComboDlvDest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkComboRecDest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.exitbutton.BackColor = System.Drawing.SystemColors.Control
		Me.exitbutton.Cursor = System.Windows.Forms.Cursors.Default
		Me.exitbutton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
		Me.exitbutton.Location = New System.Drawing.Point(31, 19)
		Me.exitbutton.Name = "exitbutton"
		Me.exitbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.exitbutton.Size = New System.Drawing.Size(81, 30)
		Me.exitbutton.TabIndex = 5
		Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.exitbutton, "خروج")
		Me.exitbutton.UseVisualStyleBackColor = False
		Me.okbutton.BackColor = System.Drawing.SystemColors.Control
		Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
		Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
		Me.okbutton.Location = New System.Drawing.Point(127, 19)
		Me.okbutton.Name = "okbutton"
		Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.okbutton.Size = New System.Drawing.Size(81, 30)
		Me.okbutton.TabIndex = 4
		Me.okbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.okbutton, "ثبت")
		Me.okbutton.UseVisualStyleBackColor = False
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.mseToDate)
		Me.Frame2.Controls.Add(Me.SkinlblToDate)
		Me.Frame2.Controls.Add(Me.txtFinancyear)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(0, 0)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(787, 73)
		Me.Frame2.TabIndex = 6
		Me.Frame2.TabStop = False
		Me.mseToDate.AllowPromptAsInput = False
		Me.mseToDate.BackColor = System.Drawing.SystemColors.Info
		Me.mseToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.mseToDate.Location = New System.Drawing.Point(409, 16)
		Me.mseToDate.Mask = "####/##/##"
		Me.mseToDate.Name = "mseToDate"
		Me.mseToDate.Size = New System.Drawing.Size(70, 21)
		Me.mseToDate.TabIndex = 18
		Me.SkinlblToDate.BackColor = System.Drawing.SystemColors.Control
		Me.SkinlblToDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.SkinlblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.SkinlblToDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SkinlblToDate.Location = New System.Drawing.Point(485, 16)
		Me.SkinlblToDate.Name = "SkinlblToDate"
		Me.SkinlblToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SkinlblToDate.Size = New System.Drawing.Size(61, 17)
		Me.SkinlblToDate.TabIndex = 19
		Me.SkinlblToDate.Text = ":تاریخ سند"
		Me.txtFinancyear.AcceptsReturn = True
		Me.txtFinancyear.BackColor = System.Drawing.SystemColors.Menu
		Me.txtFinancyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFinancyear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFinancyear.Enabled = False
		Me.txtFinancyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtFinancyear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinancyear.Location = New System.Drawing.Point(655, 14)
		Me.txtFinancyear.MaxLength = 0
		Me.txtFinancyear.Name = "txtFinancyear"
		Me.txtFinancyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtFinancyear.Size = New System.Drawing.Size(48, 21)
		Me.txtFinancyear.TabIndex = 0
		Me.txtFinancyear.TabStop = False
		Me.txtFinancyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(708, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label1.Size = New System.Drawing.Size(73, 17)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "سال مالي:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.okbutton)
		Me.GroupBox1.Controls.Add(Me.exitbutton)
		Me.GroupBox1.Controls.Add(Me.chkRD)
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(0, 170)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.GroupBox1.Size = New System.Drawing.Size(787, 66)
		Me.GroupBox1.TabIndex = 8
		Me.GroupBox1.TabStop = False
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(Me.CmbSource)
		Me.GroupBox2.Controls.Add(Me.Label5)
		Me.GroupBox2.Controls.Add(Me.Label4)
		Me.GroupBox2.Controls.Add(Me.chkComboDlvDest)
		Me.GroupBox2.Controls.Add(Me.chkComboRecDest)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.Label2)
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Location = New System.Drawing.Point(0, 79)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.GroupBox2.Size = New System.Drawing.Size(787, 87)
		Me.GroupBox2.TabIndex = 9
		Me.GroupBox2.TabStop = False
		Me.CmbSource.DisplayMember = "RecDlvTypeDsc"
		Me.CmbSource.FormattingEnabled = True
		Me.CmbSource.Location = New System.Drawing.Point(470, 21)
		Me.CmbSource.Name = "CmbSource"
		Me.CmbSource.Size = New System.Drawing.Size(247, 21)
		Me.CmbSource.TabIndex = 34
		Me.CmbSource.ValueMember = "RecDlvType"
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(280, 61)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label5.Size = New System.Drawing.Size(73, 17)
		Me.Label5.TabIndex = 32
		Me.Label5.Text = "حواله تعدیل:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(280, 25)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label4.Size = New System.Drawing.Size(73, 17)
		Me.Label4.TabIndex = 31
		Me.Label4.Text = "رسید تعدیل:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkComboDlvDest.EditValue = ""
		Me.chkComboDlvDest.Location = New System.Drawing.Point(12, 60)
		Me.chkComboDlvDest.Name = "chkComboDlvDest"
		Me.chkComboDlvDest.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.chkComboDlvDest.Size = New System.Drawing.Size(247, 20)
		Me.chkComboDlvDest.TabIndex = 30
		Me.chkComboRecDest.EditValue = ""
		Me.chkComboRecDest.Location = New System.Drawing.Point(12, 24)
		Me.chkComboRecDest.Name = "chkComboRecDest"
		Me.chkComboRecDest.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.chkComboRecDest.Size = New System.Drawing.Size(247, 20)
		Me.chkComboRecDest.TabIndex = 29
		Me.chkRD.AutoSize = True
		Me.chkRD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRD.Location = New System.Drawing.Point(572, 30)
		Me.chkRD.Name = "chkRD"
		Me.chkRD.Size = New System.Drawing.Size(206, 18)
		Me.chkRD.TabIndex = 27
		Me.chkRD.Text = "ثبت رسید تحویل بین راهی انبار"
		Me.chkRD.UseVisualStyleBackColor = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(359, 25)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label3.Size = New System.Drawing.Size(73, 17)
		Me.Label3.TabIndex = 26
		Me.Label3.Text = "نوع مقصد:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(709, 22)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label2.Size = New System.Drawing.Size(73, 17)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "نوع مبدا:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(799, 248)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDocBeineRahi"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ثبت سند اختلاف بین راهی انبار(انتهای دوره مالی)"
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		CType(Me.chkComboDlvDest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chkComboRecDest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents mseToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents SkinlblToDate As System.Windows.Forms.Label
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents chkRD As System.Windows.Forms.CheckBox
    Private WithEvents chkComboRecDest As DevExpress.XtraEditors.CheckedComboBoxEdit
    Private WithEvents chkComboDlvDest As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents CmbSource As System.Windows.Forms.ComboBox
#End Region
End Class
