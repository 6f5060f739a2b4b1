<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRenewInvAccDocs
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRenewInvAccDocs))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.BaseDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.BaseDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtAstGatiDesc = New System.Windows.Forms.TextBox()
        Me.TxtAstAccCodeGati = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAstAmaniDesc = New System.Windows.Forms.TextBox()
        Me.TxtAstAccCodeAmani = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(55, 66)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(81, 38)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(55, 23)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(81, 38)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'BaseDate1
        '
        Me.BaseDate1.AllowPromptAsInput = False
        Me.BaseDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDate1.Location = New System.Drawing.Point(482, 19)
        Me.BaseDate1.Mask = "####/##/##"
        Me.BaseDate1.Name = "BaseDate1"
        Me.BaseDate1.Size = New System.Drawing.Size(89, 21)
        Me.BaseDate1.TabIndex = 3
        '
        'BaseDate2
        '
        Me.BaseDate2.AllowPromptAsInput = False
        Me.BaseDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDate2.Location = New System.Drawing.Point(339, 18)
        Me.BaseDate2.Mask = "####/##/##"
        Me.BaseDate2.Name = "BaseDate2"
        Me.BaseDate2.Size = New System.Drawing.Size(100, 21)
        Me.BaseDate2.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(576, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = ": محدوده تاريخ "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(445, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ": تا "
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtAstGatiDesc)
        Me.GroupBox1.Controls.Add(Me.TxtAstAccCodeGati)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtAstAmaniDesc)
        Me.GroupBox1.Controls.Add(Me.TxtAstAccCodeAmani)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdCancel)
        Me.GroupBox1.Controls.Add(Me.cmdOk)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.BaseDate1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BaseDate2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(737, 124)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "محدوده"
        '
        'TxtAstGatiDesc
        '
        Me.TxtAstGatiDesc.AcceptsReturn = True
        Me.TxtAstGatiDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.TxtAstGatiDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAstGatiDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtAstGatiDesc.Enabled = False
        Me.TxtAstGatiDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAstGatiDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtAstGatiDesc.Location = New System.Drawing.Point(269, 89)
        Me.TxtAstGatiDesc.MaxLength = 0
        Me.TxtAstGatiDesc.Name = "TxtAstGatiDesc"
        Me.TxtAstGatiDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAstGatiDesc.Size = New System.Drawing.Size(219, 21)
        Me.TxtAstGatiDesc.TabIndex = 13
        Me.TxtAstGatiDesc.TabStop = False
        Me.TxtAstGatiDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtAstAccCodeGati
        '
        Me.TxtAstAccCodeGati.AcceptsReturn = True
        Me.TxtAstAccCodeGati.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAstAccCodeGati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAstAccCodeGati.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtAstAccCodeGati.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAstAccCodeGati.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtAstAccCodeGati.Location = New System.Drawing.Point(494, 89)
        Me.TxtAstAccCodeGati.MaxLength = 20
        Me.TxtAstAccCodeGati.Name = "TxtAstAccCodeGati"
        Me.TxtAstAccCodeGati.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAstAccCodeGati.Size = New System.Drawing.Size(63, 21)
        Me.TxtAstAccCodeGati.TabIndex = 12
        Me.TxtAstAccCodeGati.TabStop = False
        Me.TxtAstAccCodeGati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(563, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(152, 21)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "معین موجودی کالای قطعی:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAstAmaniDesc
        '
        Me.TxtAstAmaniDesc.AcceptsReturn = True
        Me.TxtAstAmaniDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.TxtAstAmaniDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAstAmaniDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtAstAmaniDesc.Enabled = False
        Me.TxtAstAmaniDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAstAmaniDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtAstAmaniDesc.Location = New System.Drawing.Point(269, 53)
        Me.TxtAstAmaniDesc.MaxLength = 0
        Me.TxtAstAmaniDesc.Name = "TxtAstAmaniDesc"
        Me.TxtAstAmaniDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAstAmaniDesc.Size = New System.Drawing.Size(219, 21)
        Me.TxtAstAmaniDesc.TabIndex = 9
        Me.TxtAstAmaniDesc.TabStop = False
        Me.TxtAstAmaniDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtAstAccCodeAmani
        '
        Me.TxtAstAccCodeAmani.AcceptsReturn = True
        Me.TxtAstAccCodeAmani.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAstAccCodeAmani.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAstAccCodeAmani.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtAstAccCodeAmani.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtAstAccCodeAmani.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtAstAccCodeAmani.Location = New System.Drawing.Point(494, 53)
        Me.TxtAstAccCodeAmani.MaxLength = 20
        Me.TxtAstAccCodeAmani.Name = "TxtAstAccCodeAmani"
        Me.TxtAstAccCodeAmani.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtAstAccCodeAmani.Size = New System.Drawing.Size(63, 21)
        Me.TxtAstAccCodeAmani.TabIndex = 8
        Me.TxtAstAccCodeAmani.TabStop = False
        Me.TxtAstAccCodeAmani.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(563, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(149, 21)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "معین موجودی کالای امانی:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRenewInvAccDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 145)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmRenewInvAccDocs"
        Me.Text = "ثبت مجدد اسناد انبار تفکیک صحیح امانی و قطعی"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents BaseDate1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents BaseDate2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents TxtAstAmaniDesc As System.Windows.Forms.TextBox
    Public WithEvents TxtAstAccCodeAmani As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TxtAstGatiDesc As System.Windows.Forms.TextBox
    Public WithEvents TxtAstAccCodeGati As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
End Class
