<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoodZianAnbashteDoc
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
    Public WithEvents cmdSaveDocNo As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents AstAccCode As System.Windows.Forms.TextBox
    Public WithEvents EYear As System.Windows.Forms.TextBox
    Public WithEvents EDocNo As System.Windows.Forms.TextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents AstAccDesc As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSaveDocNo = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.AstAccAnbashteDesc = New System.Windows.Forms.Label()
        Me.AstAccAnbashteCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MskToDate = New System.Windows.Forms.MaskedTextBox()
        Me.MskFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AstAccDesc = New System.Windows.Forms.Label()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.AstAccCode = New System.Windows.Forms.TextBox()
        Me.EYear = New System.Windows.Forms.TextBox()
        Me.EDocNo = New System.Windows.Forms.TextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSaveDocNo
        '
        Me.cmdSaveDocNo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveDocNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSaveDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveDocNo.Location = New System.Drawing.Point(160, 165)
        Me.cmdSaveDocNo.Name = "cmdSaveDocNo"
        Me.cmdSaveDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSaveDocNo.Size = New System.Drawing.Size(97, 25)
        Me.cmdSaveDocNo.TabIndex = 2
        Me.cmdSaveDocNo.Text = "ثبت شماره اسناد"
        Me.cmdSaveDocNo.UseVisualStyleBackColor = False
        Me.cmdSaveDocNo.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(48, 165)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(97, 25)
        Me.Command1.TabIndex = 3
        Me.Command1.Text = "خروج"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(272, 165)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(97, 25)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "صدور"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.AstAccAnbashteDesc)
        Me.Frame1.Controls.Add(Me.AstAccAnbashteCode)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.MskToDate)
        Me.Frame1.Controls.Add(Me.MskFromDate)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.AstAccDesc)
        Me.Frame1.Controls.Add(Me.txtFinancYear)
        Me.Frame1.Controls.Add(Me.AstAccCode)
        Me.Frame1.Controls.Add(Me.EYear)
        Me.Frame1.Controls.Add(Me.EDocNo)
        Me.Frame1.Controls.Add(Me.EDocDate)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(536, 147)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'AstAccAnbashteDesc
        '
        Me.AstAccAnbashteDesc.BackColor = System.Drawing.SystemColors.Control
        Me.AstAccAnbashteDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.AstAccAnbashteDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AstAccAnbashteDesc.Location = New System.Drawing.Point(201, 54)
        Me.AstAccAnbashteDesc.Name = "AstAccAnbashteDesc"
        Me.AstAccAnbashteDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccAnbashteDesc.Size = New System.Drawing.Size(135, 17)
        Me.AstAccAnbashteDesc.TabIndex = 12
        Me.AstAccAnbashteDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AstAccAnbashteCode
        '
        Me.AstAccAnbashteCode.AcceptsReturn = True
        Me.AstAccAnbashteCode.BackColor = System.Drawing.SystemColors.Window
        Me.AstAccAnbashteCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccAnbashteCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccAnbashteCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccAnbashteCode.Location = New System.Drawing.Point(344, 52)
        Me.AstAccAnbashteCode.MaxLength = 0
        Me.AstAccAnbashteCode.Name = "AstAccAnbashteCode"
        Me.AstAccAnbashteCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccAnbashteCode.Size = New System.Drawing.Size(100, 21)
        Me.AstAccAnbashteCode.TabIndex = 2
        Me.AstAccAnbashteCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(448, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "معین جاری  :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MskToDate
        '
        Me.MskToDate.AllowPromptAsInput = False
        Me.MskToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskToDate.Location = New System.Drawing.Point(2, 84)
        Me.MskToDate.Mask = "####/##/##"
        Me.MskToDate.Name = "MskToDate"
        Me.MskToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskToDate.Size = New System.Drawing.Size(106, 21)
        Me.MskToDate.TabIndex = 4
        '
        'MskFromDate
        '
        Me.MskFromDate.AllowPromptAsInput = False
        Me.MskFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskFromDate.Location = New System.Drawing.Point(342, 82)
        Me.MskFromDate.Mask = "####/##/##"
        Me.MskFromDate.Name = "MskFromDate"
        Me.MskFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskFromDate.Size = New System.Drawing.Size(100, 21)
        Me.MskFromDate.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(450, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "ازتاریخ :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(109, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "تاتاریخ :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AstAccDesc
        '
        Me.AstAccDesc.BackColor = System.Drawing.SystemColors.Control
        Me.AstAccDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.AstAccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AstAccDesc.Location = New System.Drawing.Point(179, 116)
        Me.AstAccDesc.Name = "AstAccDesc"
        Me.AstAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccDesc.Size = New System.Drawing.Size(157, 17)
        Me.AstAccDesc.TabIndex = 15
        Me.AstAccDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(372, 20)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancYear.Size = New System.Drawing.Size(72, 21)
        Me.txtFinancYear.TabIndex = 0
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AstAccCode
        '
        Me.AstAccCode.AcceptsReturn = True
        Me.AstAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.AstAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccCode.Location = New System.Drawing.Point(342, 114)
        Me.AstAccCode.MaxLength = 0
        Me.AstAccCode.Name = "AstAccCode"
        Me.AstAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccCode.Size = New System.Drawing.Size(100, 21)
        Me.AstAccCode.TabIndex = 5
        Me.AstAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EYear
        '
        Me.EYear.AcceptsReturn = True
        Me.EYear.BackColor = System.Drawing.SystemColors.Window
        Me.EYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EYear.Enabled = False
        Me.EYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EYear.Location = New System.Drawing.Point(2, 54)
        Me.EYear.MaxLength = 0
        Me.EYear.Name = "EYear"
        Me.EYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EYear.Size = New System.Drawing.Size(48, 21)
        Me.EYear.TabIndex = 8
        Me.EYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EDocNo
        '
        Me.EDocNo.AcceptsReturn = True
        Me.EDocNo.BackColor = System.Drawing.SystemColors.Window
        Me.EDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDocNo.Location = New System.Drawing.Point(50, 54)
        Me.EDocNo.MaxLength = 0
        Me.EDocNo.Name = "EDocNo"
        Me.EDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EDocNo.Size = New System.Drawing.Size(58, 21)
        Me.EDocNo.TabIndex = 7
        Me.EDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocDate.Location = New System.Drawing.Point(2, 25)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDocDate.Size = New System.Drawing.Size(106, 21)
        Me.EDocDate.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(448, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "سال مالي:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(450, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "معین انباشته  :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(108, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "تاريخ سند سود و زيان :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(108, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "شماره سند :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSoodZianAnbashteDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 214)
        Me.Controls.Add(Me.cmdSaveDocNo)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSoodZianAnbashteDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "سند سود و زيان انباشته"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents MskToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents MskFromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents AstAccAnbashteDesc As System.Windows.Forms.Label
    Public WithEvents AstAccAnbashteCode As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
End Class
