<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmNewgroup
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents okbutton As System.Windows.Forms.Button
    Public WithEvents exitbutton As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents groupname As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents fram1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewgroup))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.okbutton = New System.Windows.Forms.Button()
        Me.exitbutton = New System.Windows.Forms.Button()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.fram1 = New System.Windows.Forms.GroupBox()
        Me.groupname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.fram1.SuspendLayout()
        Me.SuspendLayout()
        '
        'okbutton
        '
        Me.okbutton.BackColor = System.Drawing.SystemColors.Control
        Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.okbutton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
        Me.okbutton.Location = New System.Drawing.Point(78, 15)
        Me.okbutton.Name = "okbutton"
        Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.okbutton.Size = New System.Drawing.Size(51, 37)
        Me.okbutton.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.okbutton, " تاييد")
        Me.okbutton.UseVisualStyleBackColor = False
        '
        'exitbutton
        '
        Me.exitbutton.BackColor = System.Drawing.SystemColors.Control
        Me.exitbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.exitbutton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.exitbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
        Me.exitbutton.Location = New System.Drawing.Point(12, 15)
        Me.exitbutton.Name = "exitbutton"
        Me.exitbutton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exitbutton.Size = New System.Drawing.Size(51, 37)
        Me.exitbutton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.exitbutton, " انصراف")
        Me.exitbutton.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(168, 48)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.Size = New System.Drawing.Size(17, 25)
        Me.Check1.TabIndex = 7
        Me.Check1.Text = " "
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.okbutton)
        Me.Frame1.Controls.Add(Me.exitbutton)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 80)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(289, 59)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'fram1
        '
        Me.fram1.BackColor = System.Drawing.Color.Transparent
        Me.fram1.Controls.Add(Me.groupname)
        Me.fram1.Controls.Add(Me.Label2)
        Me.fram1.Controls.Add(Me.Label1)
        Me.fram1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fram1.Location = New System.Drawing.Point(0, 0)
        Me.fram1.Name = "fram1"
        Me.fram1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fram1.Size = New System.Drawing.Size(289, 81)
        Me.fram1.TabIndex = 0
        Me.fram1.TabStop = False
        Me.fram1.Text = " "
        '
        'groupname
        '
        Me.groupname.AcceptsReturn = True
        Me.groupname.BackColor = System.Drawing.SystemColors.Window
        Me.groupname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.groupname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.groupname.Location = New System.Drawing.Point(32, 16)
        Me.groupname.MaxLength = 0
        Me.groupname.Name = "groupname"
        Me.groupname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.groupname.Size = New System.Drawing.Size(161, 21)
        Me.groupname.TabIndex = 1
        Me.groupname.Text = " "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(191, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "روي شاخه اصلي:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(199, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = ": نام گروه جديد"
        '
        'frmNewgroup
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 139)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.fram1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmNewgroup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " فرم اضافه كردن گروه"
        Me.Frame1.ResumeLayout(False)
        Me.fram1.ResumeLayout(False)
        Me.fram1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
