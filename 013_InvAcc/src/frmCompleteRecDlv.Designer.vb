<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompleteRecDlv
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompleteRecDlv))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.LblRdno = New System.Windows.Forms.Label()
        Me.LblFinanceyear = New System.Windows.Forms.Label()
        Me.txtFinancyear = New System.Windows.Forms.TextBox()
        Me.TxtRDNO = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.Location = New System.Drawing.Point(76, 133)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOK.Size = New System.Drawing.Size(61, 34)
        Me.cmdOK.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdOK, "تاييد")
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(12, 133)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(61, 34)
        Me.cmdCancel.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(280, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(90, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "تغییر وضعیت به :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbStatus
        '
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"approved", "conditioned"})
        Me.CmbStatus.Location = New System.Drawing.Point(13, 54)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(261, 21)
        Me.CmbStatus.TabIndex = 14
        '
        'LblRdno
        '
        Me.LblRdno.AutoSize = True
        Me.LblRdno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblRdno.Location = New System.Drawing.Point(98, 14)
        Me.LblRdno.Name = "LblRdno"
        Me.LblRdno.Size = New System.Drawing.Size(47, 13)
        Me.LblRdno.TabIndex = 15
        Me.LblRdno.Text = "شماره  :"
        '
        'LblFinanceyear
        '
        Me.LblFinanceyear.AutoSize = True
        Me.LblFinanceyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblFinanceyear.Location = New System.Drawing.Point(309, 14)
        Me.LblFinanceyear.Name = "LblFinanceyear"
        Me.LblFinanceyear.Size = New System.Drawing.Size(61, 13)
        Me.LblFinanceyear.TabIndex = 16
        Me.LblFinanceyear.Text = "سال مالی :"
        '
        'txtFinancyear
        '
        Me.txtFinancyear.Enabled = False
        Me.txtFinancyear.Location = New System.Drawing.Point(223, 11)
        Me.txtFinancyear.Name = "txtFinancyear"
        Me.txtFinancyear.Size = New System.Drawing.Size(80, 21)
        Me.txtFinancyear.TabIndex = 17
        '
        'TxtRDNO
        '
        Me.TxtRDNO.Enabled = False
        Me.TxtRDNO.Location = New System.Drawing.Point(12, 11)
        Me.TxtRDNO.Name = "TxtRDNO"
        Me.TxtRDNO.Size = New System.Drawing.Size(80, 21)
        Me.TxtRDNO.TabIndex = 18
        '
        'frmCompleteRecDlv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 172)
        Me.Controls.Add(Me.TxtRDNO)
        Me.Controls.Add(Me.txtFinancyear)
        Me.Controls.Add(Me.LblFinanceyear)
        Me.Controls.Add(Me.LblRdno)
        Me.Controls.Add(Me.CmbStatus)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompleteRecDlv"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "تغییر وضعیت تایید مشروط"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents LblRdno As System.Windows.Forms.Label
    Friend WithEvents LblFinanceyear As System.Windows.Forms.Label
    Friend WithEvents txtFinancyear As System.Windows.Forms.TextBox
    Friend WithEvents TxtRDNO As System.Windows.Forms.TextBox
End Class
