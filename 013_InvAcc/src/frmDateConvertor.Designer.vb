<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDateConvertor
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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
    Public WithEvents cmdEn As System.Windows.Forms.Button
    Public WithEvents cmdFA As System.Windows.Forms.Button
    Public WithEvents imgEN As System.Windows.Forms.PictureBox
    Public WithEvents imgFA As System.Windows.Forms.PictureBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdConvert As System.Windows.Forms.Button
    Public WithEvents _optLan_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optLan_0 As System.Windows.Forms.RadioButton
    Public WithEvents maskDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optLan As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDateConvertor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEn = New System.Windows.Forms.Button()
        Me.cmdFA = New System.Windows.Forms.Button()
        Me.imgEN = New System.Windows.Forms.PictureBox()
        Me.imgFA = New System.Windows.Forms.PictureBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdConvert = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._optLan_1 = New System.Windows.Forms.RadioButton()
        Me._optLan_0 = New System.Windows.Forms.RadioButton()
        Me.maskDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optLan = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        CType(Me.imgEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.optLan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdEn
        '
        Me.cmdEn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEn.Image = CType(resources.GetObject("cmdEn.Image"), System.Drawing.Image)
        Me.cmdEn.Location = New System.Drawing.Point(104, 120)
        Me.cmdEn.Name = "cmdEn"
        Me.cmdEn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdEn.Size = New System.Drawing.Size(41, 44)
        Me.cmdEn.TabIndex = 8
        Me.cmdEn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEn.UseVisualStyleBackColor = False
        '
        'cmdFA
        '
        Me.cmdFA.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFA.Image = CType(resources.GetObject("cmdFA.Image"), System.Drawing.Image)
        Me.cmdFA.Location = New System.Drawing.Point(48, 120)
        Me.cmdFA.Name = "cmdFA"
        Me.cmdFA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFA.Size = New System.Drawing.Size(41, 44)
        Me.cmdFA.TabIndex = 7
        Me.cmdFA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdFA.UseVisualStyleBackColor = False
        Me.cmdFA.Visible = False
        '
        'imgEN
        '
        Me.imgEN.BackColor = System.Drawing.SystemColors.Control
        Me.imgEN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgEN.Image = CType(resources.GetObject("imgEN.Image"), System.Drawing.Image)
        Me.imgEN.Location = New System.Drawing.Point(168, 64)
        Me.imgEN.Name = "imgEN"
        Me.imgEN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.imgEN.Size = New System.Drawing.Size(25, 25)
        Me.imgEN.TabIndex = 6
        Me.imgEN.TabStop = False
        Me.imgEN.Visible = False
        '
        'imgFA
        '
        Me.imgFA.BackColor = System.Drawing.SystemColors.Control
        Me.imgFA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgFA.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgFA.Image = CType(resources.GetObject("imgFA.Image"), System.Drawing.Image)
        Me.imgFA.Location = New System.Drawing.Point(200, 64)
        Me.imgFA.Name = "imgFA"
        Me.imgFA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.imgFA.Size = New System.Drawing.Size(25, 25)
        Me.imgFA.TabIndex = 5
        Me.imgFA.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(16, 64)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExit.Size = New System.Drawing.Size(65, 25)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdConvert
        '
        Me.cmdConvert.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConvert.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConvert.Location = New System.Drawing.Point(88, 64)
        Me.cmdConvert.Name = "cmdConvert"
        Me.cmdConvert.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdConvert.Size = New System.Drawing.Size(73, 25)
        Me.cmdConvert.TabIndex = 1
        Me.cmdConvert.Text = "تبديل"
        Me.cmdConvert.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me._optLan_1)
        Me.Frame1.Controls.Add(Me._optLan_0)
        Me.Frame1.Controls.Add(Me.maskDate)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(217, 57)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        '_optLan_1
        '
        Me._optLan_1.Appearance = System.Windows.Forms.Appearance.Button
        Me._optLan_1.BackColor = System.Drawing.SystemColors.Control
        Me._optLan_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._optLan_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLan_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLan_1.Image = CType(resources.GetObject("_optLan_1.Image"), System.Drawing.Image)
        Me.optLan.SetIndex(Me._optLan_1, CType(1, Short))
        Me._optLan_1.Location = New System.Drawing.Point(32, 16)
        Me._optLan_1.Name = "_optLan_1"
        Me._optLan_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optLan_1.Size = New System.Drawing.Size(25, 25)
        Me._optLan_1.TabIndex = 10
        Me._optLan_1.TabStop = True
        Me._optLan_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._optLan_1.UseVisualStyleBackColor = False
        '
        '_optLan_0
        '
        Me._optLan_0.Appearance = System.Windows.Forms.Appearance.Button
        Me._optLan_0.BackColor = System.Drawing.SystemColors.Control
        Me._optLan_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._optLan_0.Checked = True
        Me._optLan_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLan_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLan_0.Image = CType(resources.GetObject("_optLan_0.Image"), System.Drawing.Image)
        Me.optLan.SetIndex(Me._optLan_0, CType(0, Short))
        Me._optLan_0.Location = New System.Drawing.Point(8, 16)
        Me._optLan_0.Name = "_optLan_0"
        Me._optLan_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optLan_0.Size = New System.Drawing.Size(25, 25)
        Me._optLan_0.TabIndex = 9
        Me._optLan_0.TabStop = True
        Me._optLan_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._optLan_0.UseVisualStyleBackColor = False
        '
        'maskDate
        '
        Me.maskDate.AllowPromptAsInput = False
        Me.maskDate.Location = New System.Drawing.Point(72, 16)
        Me.maskDate.Mask = "####/##/##"
        Me.maskDate.Name = "maskDate"
        Me.maskDate.Size = New System.Drawing.Size(97, 21)
        Me.maskDate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(176, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "تاريخ:"
        '
        'frmDateConvertor
        '
        Me.AcceptButton = Me.cmdFA
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 59)
        Me.Controls.Add(Me.cmdEn)
        Me.Controls.Add(Me.cmdFA)
        Me.Controls.Add(Me.imgEN)
        Me.Controls.Add(Me.imgFA)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdConvert)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDateConvertor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تبديل تاريخ"
        CType(Me.imgEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.optLan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
