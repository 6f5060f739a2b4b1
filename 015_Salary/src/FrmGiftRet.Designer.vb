<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGiftRet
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents m_RetGift As System.Windows.Forms.Button
    Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents yeeaar As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGiftRet))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_RetGift = New System.Windows.Forms.Button()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.yeeaar = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(24, 80)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(81, 29)
        Me.m_exit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_RetGift
        '
        Me.m_RetGift.BackColor = System.Drawing.SystemColors.Control
        Me.m_RetGift.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_RetGift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_RetGift.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_RetGift.Image = CType(resources.GetObject("m_RetGift.Image"), System.Drawing.Image)
        Me.m_RetGift.Location = New System.Drawing.Point(184, 80)
        Me.m_RetGift.Name = "m_RetGift"
        Me.m_RetGift.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_RetGift.Size = New System.Drawing.Size(121, 29)
        Me.m_RetGift.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.m_RetGift, "برگشت محاسبات")
        Me.m_RetGift.UseVisualStyleBackColor = False
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(24, 16)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Moonth.Size = New System.Drawing.Size(85, 21)
        Me.Moonth.TabIndex = 1
        '
        'yeeaar
        '
        Me.yeeaar.AcceptsReturn = True
        Me.yeeaar.BackColor = System.Drawing.Color.White
        Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.yeeaar.Location = New System.Drawing.Point(223, 17)
        Me.yeeaar.MaxLength = 0
        Me.yeeaar.Name = "yeeaar"
        Me.yeeaar.ReadOnly = True
        Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.yeeaar.Size = New System.Drawing.Size(34, 23)
        Me.yeeaar.TabIndex = 0
        Me.yeeaar.Text = "1378"
        Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Enabled = False
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(187, 83)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(121, 29)
        Me.Command1.TabIndex = 6
        Me.Command1.TabStop = False
        Me.Command1.Text = "برگشت محاسبات"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.Red
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Enabled = False
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(27, 83)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(81, 29)
        Me.Command2.TabIndex = 7
        Me.Command2.Text = "محاسبه"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.ProgressBar1.Location = New System.Drawing.Point(28, 49)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(273, 17)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(122, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = ": ماه"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(263, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = ": سال"
        '
        'FrmGiftRet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 131)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.m_RetGift)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.yeeaar)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGiftRet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "برگشت محاسبات عيدي"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
