<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGoodInOutSaveAs
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmbRDType As System.Windows.Forms.ComboBox
    Public WithEvents _optDlv_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optDlv_1 As System.Windows.Forms.RadioButton
    Public WithEvents txtRDNo As System.Windows.Forms.TextBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents optDlv As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodInOutSaveAs))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmbRDType = New System.Windows.Forms.ComboBox()
        Me._optDlv_0 = New System.Windows.Forms.RadioButton()
        Me._optDlv_1 = New System.Windows.Forms.RadioButton()
        Me.txtRDNo = New System.Windows.Forms.TextBox()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optDlv = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.dcmTypeNo = New System.Windows.Forms.ComboBox()
        Me.adcRecDlvTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.optDlv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRecDlvTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command2.Location = New System.Drawing.Point(64, 120)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command2.Size = New System.Drawing.Size(81, 25)
        Me.Command2.TabIndex = 7
        Me.Command2.Text = "صرفنظر"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command1.Location = New System.Drawing.Point(272, 120)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(81, 25)
        Me.Command1.TabIndex = 6
        Me.Command1.Text = "تاييد"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmbRDType
        '
        Me.cmbRDType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRDType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRDType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRDType.Items.AddRange(New Object() {"رسيد به‌انبار", "برگشت‌ارتحويل"})
        Me.cmbRDType.Location = New System.Drawing.Point(207, 40)
        Me.cmbRDType.Name = "cmbRDType"
        Me.cmbRDType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbRDType.Size = New System.Drawing.Size(113, 22)
        Me.cmbRDType.TabIndex = 3
        Me.cmbRDType.Tag = "list"
        '
        '_optDlv_0
        '
        Me._optDlv_0.BackColor = System.Drawing.Color.Transparent
        Me._optDlv_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._optDlv_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDlv_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDlv.SetIndex(Me._optDlv_0, CType(0, Short))
        Me._optDlv_0.Location = New System.Drawing.Point(214, 8)
        Me._optDlv_0.Name = "_optDlv_0"
        Me._optDlv_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optDlv_0.Size = New System.Drawing.Size(76, 17)
        Me._optDlv_0.TabIndex = 2
        Me._optDlv_0.TabStop = True
        Me._optDlv_0.Text = "تحويل"
        Me._optDlv_0.UseVisualStyleBackColor = False
        '
        '_optDlv_1
        '
        Me._optDlv_1.BackColor = System.Drawing.Color.Transparent
        Me._optDlv_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._optDlv_1.Checked = True
        Me._optDlv_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDlv_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDlv.SetIndex(Me._optDlv_1, CType(1, Short))
        Me._optDlv_1.Location = New System.Drawing.Point(326, 8)
        Me._optDlv_1.Name = "_optDlv_1"
        Me._optDlv_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optDlv_1.Size = New System.Drawing.Size(76, 20)
        Me._optDlv_1.TabIndex = 1
        Me._optDlv_1.TabStop = True
        Me._optDlv_1.Text = "رسيد"
        Me._optDlv_1.UseVisualStyleBackColor = False
        '
        'txtRDNo
        '
        Me.txtRDNo.AcceptsReturn = True
        Me.txtRDNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRDNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRDNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRDNo.Location = New System.Drawing.Point(263, 78)
        Me.txtRDNo.MaxLength = 0
        Me.txtRDNo.Name = "txtRDNo"
        Me.txtRDNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRDNo.Size = New System.Drawing.Size(57, 20)
        Me.txtRDNo.TabIndex = 5
        Me.txtRDNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Red
        Me.Line1.Location = New System.Drawing.Point(0, 112)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(408, 1)
        Me.Line1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(350, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(27, 14)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "نوع :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(326, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ثبت به شماره :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dcmTypeNo
        '
        Me.dcmTypeNo.DataSource = Me.adcRecDlvTypeSource
        Me.dcmTypeNo.DisplayMember = "RecDlvTypeDsc"
        Me.dcmTypeNo.FormattingEnabled = True
        Me.dcmTypeNo.Location = New System.Drawing.Point(7, 40)
        Me.dcmTypeNo.Name = "dcmTypeNo"
        Me.dcmTypeNo.Size = New System.Drawing.Size(194, 22)
        Me.dcmTypeNo.TabIndex = 11
        Me.dcmTypeNo.ValueMember = "RecDlvType"
        '
        'frmGoodInOutSaveAs
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 151)
        Me.Controls.Add(Me.dcmTypeNo)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmbRDType)
        Me.Controls.Add(Me._optDlv_0)
        Me.Controls.Add(Me._optDlv_1)
        Me.Controls.Add(Me.txtRDNo)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodInOutSaveAs"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ثبت  رسيد/تحويل مشابه"
        CType(Me.optDlv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRecDlvTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dcmTypeNo As ComboBox
    Friend WithEvents adcRecDlvTypeSource As BindingSource
End Class
