<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmStockPrice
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
    Private ADOBind_Inventory As Microsoft.VisualBasic.Compatibility.VB6.MBindingCollection
    Public WithEvents cmdRep As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents txtCat2 As System.Windows.Forms.TextBox
    Public WithEvents txtCat1 As System.Windows.Forms.TextBox
    Public WithEvents ProdCode1 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtFinancYerar As System.Windows.Forms.TextBox
    Public WithEvents mseFMonth As System.Windows.Forms.MaskedTextBox
    Public WithEvents mseEMonth As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockPrice))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProdCode1 = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmdRep = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.txtCat2 = New System.Windows.Forms.TextBox()
        Me.txtCat1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.dcmInv = New System.Windows.Forms.ComboBox()
        Me.txtFinancYerar = New System.Windows.Forms.TextBox()
        Me.mseFMonth = New System.Windows.Forms.MaskedTextBox()
        Me.mseEMonth = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProdCode1
        '
        Me.ProdCode1.AcceptsReturn = True
        Me.ProdCode1.BackColor = System.Drawing.SystemColors.Window
        Me.ProdCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProdCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProdCode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProdCode1.Location = New System.Drawing.Point(144, 56)
        Me.ProdCode1.MaxLength = 20
        Me.ProdCode1.Name = "ProdCode1"
        Me.ProdCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProdCode1.Size = New System.Drawing.Size(89, 22)
        Me.ProdCode1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ProdCode1, "براي تعريف محدوده كد كالا از ? و * استفاده كنيد")
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdRep)
        Me.Frame2.Controls.Add(Me.cmdExit)
        Me.Frame2.Controls.Add(Me.txtCat2)
        Me.Frame2.Controls.Add(Me.txtCat1)
        Me.Frame2.Controls.Add(Me.ProdCode1)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 112)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(313, 89)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        '
        'cmdRep
        '
        Me.cmdRep.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRep.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRep.Location = New System.Drawing.Point(16, 24)
        Me.cmdRep.Name = "cmdRep"
        Me.cmdRep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRep.Size = New System.Drawing.Size(89, 25)
        Me.cmdRep.TabIndex = 6
        Me.cmdRep.Text = "توليد گزارش"
        Me.cmdRep.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(16, 56)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(89, 25)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'txtCat2
        '
        Me.txtCat2.AcceptsReturn = True
        Me.txtCat2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCat2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCat2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCat2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCat2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCat2.Location = New System.Drawing.Point(120, 16)
        Me.txtCat2.MaxLength = 0
        Me.txtCat2.Name = "txtCat2"
        Me.txtCat2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCat2.Size = New System.Drawing.Size(34, 20)
        Me.txtCat2.TabIndex = 4
        Me.txtCat2.Text = "9999"
        Me.txtCat2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCat1
        '
        Me.txtCat1.AcceptsReturn = True
        Me.txtCat1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCat1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCat1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCat1.Location = New System.Drawing.Point(200, 16)
        Me.txtCat1.MaxLength = 0
        Me.txtCat1.Name = "txtCat1"
        Me.txtCat1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCat1.Size = New System.Drawing.Size(34, 20)
        Me.txtCat1.TabIndex = 3
        Me.txtCat1.Text = "0"
        Me.txtCat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(160, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(23, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "تا :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(240, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(67, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "طبقه كالا از :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(240, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = ": كد كالا"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.dcmInv)
        Me.Frame1.Controls.Add(Me.txtFinancYerar)
        Me.Frame1.Controls.Add(Me.mseFMonth)
        Me.Frame1.Controls.Add(Me.mseEMonth)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(313, 113)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = " محدوده زماني "
        '
        'dcmInv
        '
        Me.dcmInv.DisplayMember = "InvName"
        Me.dcmInv.FormattingEnabled = True
        Me.dcmInv.Location = New System.Drawing.Point(42, 82)
        Me.dcmInv.Name = "dcmInv"
        Me.dcmInv.Size = New System.Drawing.Size(183, 24)
        Me.dcmInv.TabIndex = 18
        Me.dcmInv.ValueMember = "InvCode"
        '
        'txtFinancYerar
        '
        Me.txtFinancYerar.AcceptsReturn = True
        Me.txtFinancYerar.BackColor = System.Drawing.SystemColors.Window
        Me.txtFinancYerar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYerar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYerar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYerar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYerar.Location = New System.Drawing.Point(176, 24)
        Me.txtFinancYerar.MaxLength = 0
        Me.txtFinancYerar.Name = "txtFinancYerar"
        Me.txtFinancYerar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancYerar.Size = New System.Drawing.Size(49, 20)
        Me.txtFinancYerar.TabIndex = 0
        Me.txtFinancYerar.Text = "Text1"
        Me.txtFinancYerar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mseFMonth
        '
        Me.mseFMonth.Location = New System.Drawing.Point(144, 56)
        Me.mseFMonth.Mask = "####/##/##"
        Me.mseFMonth.Name = "mseFMonth"
        Me.mseFMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseFMonth.Size = New System.Drawing.Size(81, 22)
        Me.mseFMonth.TabIndex = 1
        Me.mseFMonth.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mseEMonth
        '
        Me.mseEMonth.Location = New System.Drawing.Point(8, 56)
        Me.mseEMonth.Mask = "####/##/##"
        Me.mseEMonth.Name = "mseEMonth"
        Me.mseEMonth.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mseEMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseEMonth.Size = New System.Drawing.Size(89, 22)
        Me.mseEMonth.TabIndex = 2
        Me.mseEMonth.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(266, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(33, 14)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "انبار :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(232, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "سال مالي :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(104, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(23, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "تا :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(232, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(57, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = " از تاريخ :"
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(0, 0)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 10
        '
        'frmStockPrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(316, 208)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Report1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStockPrice"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "گزارش موجودي ريالي كالا"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dcmInv As System.Windows.Forms.ComboBox

End Class
