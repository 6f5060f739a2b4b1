<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeletPDoc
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
    Public WithEvents txtRnd As System.Windows.Forms.TextBox
    Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents yeeaar As System.Windows.Forms.TextBox
    Public WithEvents cboDelType As System.Windows.Forms.ComboBox
    Public WithEvents cmd_DelDoc As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents lblRandom As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeletPDoc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.cmd_DelDoc = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.txtRnd = New System.Windows.Forms.TextBox()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.yeeaar = New System.Windows.Forms.TextBox()
        Me.cboDelType = New System.Windows.Forms.ComboBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Line3 = New System.Windows.Forms.Label()
        Me.lblRandom = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Shape1 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_DelDoc
        '
        Me.cmd_DelDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_DelDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_DelDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_DelDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_DelDoc.Image = CType(resources.GetObject("cmd_DelDoc.Image"), System.Drawing.Image)
        Me.cmd_DelDoc.Location = New System.Drawing.Point(256, 192)
        Me.cmd_DelDoc.Name = "cmd_DelDoc"
        Me.cmd_DelDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmd_DelDoc.Size = New System.Drawing.Size(81, 33)
        Me.cmd_DelDoc.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmd_DelDoc, "حذف سند")
        Me.cmd_DelDoc.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(16, 192)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(81, 33)
        Me.Command1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Command1, "خروج")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'txtRnd
        '
        Me.txtRnd.AcceptsReturn = True
        Me.txtRnd.BackColor = System.Drawing.SystemColors.Window
        Me.txtRnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRnd.Location = New System.Drawing.Point(16, 128)
        Me.txtRnd.MaxLength = 0
        Me.txtRnd.Name = "txtRnd"
        Me.txtRnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRnd.Size = New System.Drawing.Size(49, 21)
        Me.txtRnd.TabIndex = 3
        Me.txtRnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(48, 16)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Moonth.Size = New System.Drawing.Size(89, 21)
        Me.Moonth.TabIndex = 1
        '
        'yeeaar
        '
        Me.yeeaar.AcceptsReturn = True
        Me.yeeaar.BackColor = System.Drawing.Color.White
        Me.yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.yeeaar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.yeeaar.Location = New System.Drawing.Point(256, 17)
        Me.yeeaar.MaxLength = 0
        Me.yeeaar.Name = "yeeaar"
        Me.yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.yeeaar.Size = New System.Drawing.Size(34, 23)
        Me.yeeaar.TabIndex = 0
        Me.yeeaar.Text = "1378"
        Me.yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboDelType
        '
        Me.cboDelType.BackColor = System.Drawing.SystemColors.Window
        Me.cboDelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDelType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cboDelType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDelType.Location = New System.Drawing.Point(48, 62)
        Me.cboDelType.Name = "cboDelType"
        Me.cboDelType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboDelType.Size = New System.Drawing.Size(161, 21)
        Me.cboDelType.TabIndex = 2
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.Red
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.Enabled = False
        Me.Command3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(259, 195)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command3.Size = New System.Drawing.Size(81, 33)
        Me.Command3.TabIndex = 12
        Me.Command3.TabStop = False
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line3.Location = New System.Drawing.Point(3, 176)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(360, 1)
        Me.Line3.TabIndex = 13
        '
        'lblRandom
        '
        Me.lblRandom.BackColor = System.Drawing.Color.Transparent
        Me.lblRandom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRandom.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRandom.ForeColor = System.Drawing.Color.Black
        Me.lblRandom.Location = New System.Drawing.Point(104, 125)
        Me.lblRandom.Name = "lblRandom"
        Me.lblRandom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRandom.Size = New System.Drawing.Size(68, 25)
        Me.lblRandom.TabIndex = 10
        Me.lblRandom.Text = "3456"
        Me.lblRandom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line2.Location = New System.Drawing.Point(32, 96)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(272, 1)
        Me.Line2.TabIndex = 14
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line1.Location = New System.Drawing.Point(32, 48)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(272, 1)
        Me.Line1.TabIndex = 15
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.Transparent
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(104, 124)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(68, 29)
        Me.Shape1.TabIndex = 16
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(104, 124)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(66, 29)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 17
        Me.Image1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(144, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ": ماه"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(309, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ": سال"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(224, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = ": حذف سند مربوط به"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(176, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(177, 65)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "در صورت اطمينان از سال و ماه و نوع سند نشان داده شده در بالا براي حذف سند عدد داخ" & _
    "ل تصوير را در مكان نشان داده شده وارد كنيد ."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Wingdings", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(62, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(33, 25)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "E"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmDeletPDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 235)
        Me.Controls.Add(Me.txtRnd)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.yeeaar)
        Me.Controls.Add(Me.cboDelType)
        Me.Controls.Add(Me.cmd_DelDoc)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me.lblRandom)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Shape1)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeletPDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "فرم حذف اسناد حسابداري"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
