<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMTransfer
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
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Transfer As System.Windows.Forms.Button
    Public WithEvents TransferTo As System.Windows.Forms.TextBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DataCombo1 As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMTransfer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Transfer = New System.Windows.Forms.Button()
        Me.TransferTo = New System.Windows.Forms.TextBox()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataCombo1 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(56, 96)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(81, 33)
        Me.Command1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.Command1, "خروج")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Transfer
        '
        Me.Transfer.BackColor = System.Drawing.SystemColors.Control
        Me.Transfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.Transfer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transfer.Image = CType(resources.GetObject("Transfer.Image"), System.Drawing.Image)
        Me.Transfer.Location = New System.Drawing.Point(264, 96)
        Me.Transfer.Name = "Transfer"
        Me.Transfer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Transfer.Size = New System.Drawing.Size(81, 33)
        Me.Transfer.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Transfer, "انتقال")
        Me.Transfer.UseVisualStyleBackColor = False
        '
        'TransferTo
        '
        Me.TransferTo.AcceptsReturn = True
        Me.TransferTo.BackColor = System.Drawing.SystemColors.Window
        Me.TransferTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TransferTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TransferTo.Location = New System.Drawing.Point(40, 8)
        Me.TransferTo.MaxLength = 0
        Me.TransferTo.Name = "TransferTo"
        Me.TransferTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TransferTo.Size = New System.Drawing.Size(305, 20)
        Me.TransferTo.TabIndex = 0
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(8, 80)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(408, 1)
        Me.Line1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(352, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 25)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "نوع"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(360, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "انتقال به"
        '
        'DataCombo1
        '
        Me.DataCombo1.DisplayMember = "TypeDsc"
        Me.DataCombo1.FormattingEnabled = True
        Me.DataCombo1.Location = New System.Drawing.Point(40, 48)
        Me.DataCombo1.Name = "DataCombo1"
        Me.DataCombo1.Size = New System.Drawing.Size(305, 21)
        Me.DataCombo1.TabIndex = 7
        Me.DataCombo1.ValueMember = "TypeNo"
        '
        'frmMTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(419, 141)
        Me.Controls.Add(Me.DataCombo1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Transfer)
        Me.Controls.Add(Me.TransferTo)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(204, 223)
        Me.Name = "frmMTransfer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتقال مجوز"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
