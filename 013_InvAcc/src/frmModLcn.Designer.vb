<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmModLcn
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
	Public WithEvents LcnName As System.Windows.Forms.TextBox
	Public WithEvents LcnCode As System.Windows.Forms.TextBox
	Public WithEvents txtParent As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModLcn))
        Dim QrCodeGenerator2 As DevExpress.XtraPrinting.BarCode.QRCodeGenerator = New DevExpress.XtraPrinting.BarCode.QRCodeGenerator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.CmdBarCode = New System.Windows.Forms.Button()
        Me.CmdBarcodePrint = New System.Windows.Forms.Button()
        Me.CmdPageSetup = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLength = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbInvCode = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbLcnType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LcnName = New System.Windows.Forms.TextBox()
        Me.LcnCode = New System.Windows.Forms.TextBox()
        Me.txtParent = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BrCodeControl = New DevExpress.XtraEditors.BarCodeControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBarcodeHeigth = New System.Windows.Forms.TextBox()
        Me.txtBarcodeWidths = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ImgBarcode = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ImgBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(5, 14)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(54, 38)
        Me.cmdCancel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(65, 14)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(54, 38)
        Me.cmdOk.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'CmdBarCode
        '
        Me.CmdBarCode.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBarCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBarCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdBarCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBarCode.Image = CType(resources.GetObject("CmdBarCode.Image"), System.Drawing.Image)
        Me.CmdBarCode.Location = New System.Drawing.Point(113, 89)
        Me.CmdBarCode.Name = "CmdBarCode"
        Me.CmdBarCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBarCode.Size = New System.Drawing.Size(42, 26)
        Me.CmdBarCode.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CmdBarCode, "تولید وذخیره بارکد")
        Me.CmdBarCode.UseVisualStyleBackColor = False
        '
        'CmdBarcodePrint
        '
        Me.CmdBarcodePrint.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBarcodePrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBarcodePrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdBarcodePrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBarcodePrint.Image = CType(resources.GetObject("CmdBarcodePrint.Image"), System.Drawing.Image)
        Me.CmdBarcodePrint.Location = New System.Drawing.Point(113, 57)
        Me.CmdBarcodePrint.Name = "CmdBarcodePrint"
        Me.CmdBarcodePrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBarcodePrint.Size = New System.Drawing.Size(42, 26)
        Me.CmdBarcodePrint.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CmdBarcodePrint, "چاپ بارکد")
        Me.CmdBarcodePrint.UseVisualStyleBackColor = False
        '
        'CmdPageSetup
        '
        Me.CmdPageSetup.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPageSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPageSetup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdPageSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPageSetup.Image = CType(resources.GetObject("CmdPageSetup.Image"), System.Drawing.Image)
        Me.CmdPageSetup.Location = New System.Drawing.Point(113, 25)
        Me.CmdPageSetup.Name = "CmdPageSetup"
        Me.CmdPageSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPageSetup.Size = New System.Drawing.Size(42, 26)
        Me.CmdPageSetup.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.CmdPageSetup, "تعیین ابعادچاپ")
        Me.CmdPageSetup.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.ChkActive)
        Me.Frame1.Controls.Add(Me.txtHeight)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.txtLength)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.txtWidth)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.CmbInvCode)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.CmbLcnType)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.LcnName)
        Me.Frame1.Controls.Add(Me.LcnCode)
        Me.Frame1.Controls.Add(Me.txtParent)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(6, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(459, 233)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'ChkActive
        '
        Me.ChkActive.BackColor = System.Drawing.Color.Transparent
        Me.ChkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActive.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkActive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkActive.Location = New System.Drawing.Point(310, 160)
        Me.ChkActive.Name = "ChkActive"
        Me.ChkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkActive.Size = New System.Drawing.Size(105, 17)
        Me.ChkActive.TabIndex = 16
        Me.ChkActive.Text = " فعال :"
        Me.ChkActive.UseVisualStyleBackColor = False
        '
        'txtHeight
        '
        Me.txtHeight.AcceptsReturn = True
        Me.txtHeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeight.Location = New System.Drawing.Point(7, 86)
        Me.txtHeight.MaxLength = 9
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(360, 21)
        Me.txtHeight.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(373, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = ": طول"
        '
        'txtLength
        '
        Me.txtLength.AcceptsReturn = True
        Me.txtLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLength.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLength.Location = New System.Drawing.Point(6, 136)
        Me.txtLength.MaxLength = 9
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(361, 21)
        Me.txtLength.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(372, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = ": ارتفاع"
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidth.Location = New System.Drawing.Point(6, 111)
        Me.txtWidth.MaxLength = 9
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(361, 21)
        Me.txtWidth.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(370, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = ": عرض"
        '
        'CmbInvCode
        '
        Me.CmbInvCode.DisplayMember = "InvName"
        Me.CmbInvCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbInvCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbInvCode.FormattingEnabled = True
        Me.CmbInvCode.Items.AddRange(New Object() {"منطقه", "قفسه/واحد", "سلول"})
        Me.CmbInvCode.Location = New System.Drawing.Point(6, 61)
        Me.CmbInvCode.Name = "CmbInvCode"
        Me.CmbInvCode.Size = New System.Drawing.Size(361, 21)
        Me.CmbInvCode.TabIndex = 5
        Me.CmbInvCode.ValueMember = "InvCode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(372, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = ": انبار/شعبه"
        '
        'CmbLcnType
        '
        Me.CmbLcnType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLcnType.Enabled = False
        Me.CmbLcnType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbLcnType.FormattingEnabled = True
        Me.CmbLcnType.Items.AddRange(New Object() {"قسمت", "راهرو", "طبقه"})
        Me.CmbLcnType.Location = New System.Drawing.Point(8, 179)
        Me.CmbLcnType.Name = "CmbLcnType"
        Me.CmbLcnType.Size = New System.Drawing.Size(359, 21)
        Me.CmbLcnType.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(374, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = ": نوع"
        '
        'LcnName
        '
        Me.LcnName.AcceptsReturn = True
        Me.LcnName.BackColor = System.Drawing.SystemColors.Window
        Me.LcnName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcnName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LcnName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcnName.Location = New System.Drawing.Point(6, 37)
        Me.LcnName.MaxLength = 250
        Me.LcnName.Name = "LcnName"
        Me.LcnName.Size = New System.Drawing.Size(361, 21)
        Me.LcnName.TabIndex = 3
        '
        'LcnCode
        '
        Me.LcnCode.AcceptsReturn = True
        Me.LcnCode.BackColor = System.Drawing.SystemColors.Window
        Me.LcnCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcnCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LcnCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcnCode.Location = New System.Drawing.Point(172, 13)
        Me.LcnCode.MaxLength = 100
        Me.LcnCode.Name = "LcnCode"
        Me.LcnCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcnCode.Size = New System.Drawing.Size(195, 21)
        Me.LcnCode.TabIndex = 1
        '
        'txtParent
        '
        Me.txtParent.AcceptsReturn = True
        Me.txtParent.BackColor = System.Drawing.SystemColors.Menu
        Me.txtParent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParent.Enabled = False
        Me.txtParent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtParent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParent.Location = New System.Drawing.Point(7, 206)
        Me.txtParent.MaxLength = 100
        Me.txtParent.Name = "txtParent"
        Me.txtParent.Size = New System.Drawing.Size(360, 21)
        Me.txtParent.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(372, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ":  كد"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(372, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = ": شرح"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(372, 206)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = " : گروه مافوق "
        '
        'BrCodeControl
        '
        Me.BrCodeControl.AutoModule = True
        Me.BrCodeControl.BackColor = System.Drawing.Color.White
        Me.BrCodeControl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BrCodeControl.Location = New System.Drawing.Point(14, 245)
        Me.BrCodeControl.Module = 0.0R
        Me.BrCodeControl.Name = "BrCodeControl"
        Me.BrCodeControl.Padding = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.BrCodeControl.Size = New System.Drawing.Size(67, 59)
        QrCodeGenerator2.CompactionMode = DevExpress.XtraPrinting.BarCode.QRCodeCompactionMode.[Byte]
        QrCodeGenerator2.Version = DevExpress.XtraPrinting.BarCode.QRCodeVersion.Version1
        Me.BrCodeControl.Symbology = QrCodeGenerator2
        Me.BrCodeControl.TabIndex = 3
        Me.BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdCancel)
        Me.GroupBox1.Controls.Add(Me.cmdOk)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 308)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(127, 58)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.CmdPageSetup)
        Me.GroupBox2.Controls.Add(Me.ImgBarcode)
        Me.GroupBox2.Controls.Add(Me.CmdBarcodePrint)
        Me.GroupBox2.Controls.Add(Me.CmdBarCode)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(139, 239)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(326, 127)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بارکد"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtBarcodeHeigth)
        Me.GroupBox3.Controls.Add(Me.txtBarcodeWidths)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Location = New System.Drawing.Point(174, 25)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(137, 90)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ابعاد بارکد"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "CM"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "CM"
        '
        'txtBarcodeHeigth
        '
        Me.txtBarcodeHeigth.AcceptsReturn = True
        Me.txtBarcodeHeigth.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarcodeHeigth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarcodeHeigth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBarcodeHeigth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarcodeHeigth.Location = New System.Drawing.Point(39, 48)
        Me.txtBarcodeHeigth.MaxLength = 9
        Me.txtBarcodeHeigth.Name = "txtBarcodeHeigth"
        Me.txtBarcodeHeigth.Size = New System.Drawing.Size(51, 21)
        Me.txtBarcodeHeigth.TabIndex = 3
        Me.txtBarcodeHeigth.Text = "20"
        '
        'txtBarcodeWidths
        '
        Me.txtBarcodeWidths.AcceptsReturn = True
        Me.txtBarcodeWidths.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarcodeWidths.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarcodeWidths.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBarcodeWidths.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarcodeWidths.Location = New System.Drawing.Point(39, 19)
        Me.txtBarcodeWidths.MaxLength = 9
        Me.txtBarcodeWidths.Name = "txtBarcodeWidths"
        Me.txtBarcodeWidths.Size = New System.Drawing.Size(51, 21)
        Me.txtBarcodeWidths.TabIndex = 1
        Me.txtBarcodeWidths.Text = "20"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(95, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = ":عرض"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(96, 48)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(30, 13)
        Me.Label54.TabIndex = 2
        Me.Label54.Text = ":طول"
        '
        'ImgBarcode
        '
        Me.ImgBarcode.BackColor = System.Drawing.Color.Transparent
        Me.ImgBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ImgBarcode.Location = New System.Drawing.Point(6, 20)
        Me.ImgBarcode.Name = "ImgBarcode"
        Me.ImgBarcode.Size = New System.Drawing.Size(101, 101)
        Me.ImgBarcode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgBarcode.TabIndex = 193
        Me.ImgBarcode.TabStop = False
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'frmModLcn
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(477, 378)
        Me.ControlBox = False
        Me.Controls.Add(Me.BrCodeControl)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(170, 208)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModLcn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اطلاعات مکان اسقرار"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ImgBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents CmbLcnType As System.Windows.Forms.ComboBox
    Private WithEvents CmbInvCode As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents CmdBarCode As System.Windows.Forms.Button
    Public WithEvents txtHeight As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtLength As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtWidth As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents CmdBarcodePrint As System.Windows.Forms.Button
    Private WithEvents BrCodeControl As DevExpress.XtraEditors.BarCodeControl
    Private WithEvents ImgBarcode As System.Windows.Forms.PictureBox
    Private WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Private WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Private WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Private WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Public WithEvents CmdPageSetup As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents txtBarcodeHeigth As System.Windows.Forms.TextBox
    Public WithEvents txtBarcodeWidths As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents ChkActive As System.Windows.Forms.CheckBox
#End Region
End Class
